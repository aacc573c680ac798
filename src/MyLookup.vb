' Looks up an amateur callsign in a source chosen by LookupType and shows the result in memo1. The
' sources are a local FCC or call-search database, the QRZ or HamQTH XML services, or a HamCall
' web request. Each fetch routine fills the rc record and then calls DoExtras, which adds club
' numbers for that callsign from the dm database. LookupUpCall returns rc to callers, while
' Getcall clears memo1, writes a source heading, fetches and prints through PostXLMResults.
' FetchByCall and FetchBy1010 instead show a row from the club members table.
Imports System.Windows.Forms
Imports System.IO

Public Class MyLookup
    ''' <summary>
    ''' Kept for the life of the form, so a QRZ session from an earlier lookup is reused; FetchQRZ
    ''' logs in again only when isOnline is False.
    ''' </summary>
    Dim myqrz_xml As New clsQRZXML
    Dim hamqth_xml As New clsHamQTH
    ''' <summary>
    ''' Filled from the zipcodes table and passed to the Maidenhead conversion to produce the grid
    ''' square.
    ''' </summary>
    Dim ll As MyApplication.MaidenheadLocator.LatLong

    Private Sub MyLookup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Module1.SetWindowLong(CLng(Me.Handle), -8, 0)

        ' The current Top and Left are the defaults when nothing is stored; the section and key
        ' names must match those written in FormClosing.
        Top = ini.GetInteger("MyLookupForm", "Top", Top)
        Left = ini.GetInteger("MylookupForm", "Left", Left)

    End Sub
    ''' <summary>
    ''' Fills rc from the selected source without touching memo1 and returns it. An empty callsign
    ''' returns a new blank record. RAC does nothing, so it returns the blank record created below.
    ''' When a fetch shows an error box, the partly filled rc is still returned.
    ''' </summary>
    Function LookupUpCall(ByVal callsign As String) As TFccRec

        If callsign = "" Then
            Return New TFccRec
        End If
        ' Reset before each lookup so fields from the previous callsign don't carry over; FetchQRZ
        ' and FetchHamQTH replace it outright.
        rc = New TFccRec

        Select Case LookupType
            Case TLookupType.FCCLOOK, TLookupType.CALLSEARCH
                FetchFccSearch(callsign)
            Case TLookupType.QRZXML
                FetchQRZ(callsign)
            Case TLookupType.HAMQTH
                FetchHamQTH(callsign)
            Case TLookupType.HAMCALL
                FetchHamCall(callsign)
            Case TLookupType.RAC
        End Select

        Return rc
        End Function
    ''' <summary>
    ''' Interactive counterpart of LookupUpCall: each case clears memo1, writes a heading naming the
    ''' source, fetches into rc and prints it. An empty callsign leaves memo1 untouched.
    ''' </summary>
    Public Sub Getcall(ByVal callsign As String)
        Dim Result As String
        Dim ext As String
        Result = ""
        If callsign = "" Then Exit Sub
        rc = New TFccRec
        Select Case LookupType
            Case TLookupType.FCCLOOK
                memo1.Clear()
                Result = "Results from FCC Lookup" & vbCrLf
                memo1.AppendText(Result)
                FetchFccSearch(callsign)
                PostXLMResults(rc)

            Case TLookupType.CALLSEARCH
                memo1.Clear()
                Result = "Results from Call Search" & vbCrLf
                memo1.AppendText(Result)
                FetchFccSearch(callsign)
                PostXLMResults(rc)

            Case TLookupType.QRZXML
                memo1.Clear()
                Result = "Results from QRZ XML Service" & vbCrLf
                memo1.AppendText(Result)
                FetchQRZ(callsign)
                PostXLMResults(rc)

            Case TLookupType.HAMQTH
                memo1.Clear()
                Result = "Results from HamQTH XML Service" & vbCrLf
                memo1.AppendText(Result)
                FetchHamQTH(callsign)
                PostXLMResults(rc)

            Case TLookupType.HAMCALL
                memo1.Clear()
                Result = "Results from HamCall" & vbCrLf
                memo1.AppendText(Result)
                FetchHamCall(callsign)
                PostXLMResults(rc)
            ' RAC only writes the heading and checks that a RACDRIVE path is configured; no record
            ' is fetched or printed.
            Case TLookupType.RAC
                memo1.Clear()
                Result = "Results from Radio Amateur Callbook" & vbCrLf
                memo1.AppendText(Result)
                ext = ini.GetString("Lookup", "RACDRIVE", "")
                If ext = "" Then
                    MessageBox.Show(Me, "No path tothe RAC folder")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Logs in only when the HamQTH object reports it is offline, and looks up only when it then
    ''' holds a non-empty session. Otherwise rc stays the blank record from the caller. Any
    ''' exception raised during login or lookup is shown in a message box.
    ''' </summary>
    Private Sub FetchHamQTH(callsign As String)
        Dim username As String
        Dim pass As String

        username = ini.GetString("Lookup", "HAMQTHUSER", "")
        pass = ini.GetString("Lookup", "HAMQTHPASS", "")

        Try

            If hamqth_xml.isOnline = False Then
                hamqth_xml.doLogin(username, pass)
            End If
            If hamqth_xml.xmlSession.Length > 0 Then
                ' getCallsign returns a whole new record that replaces rc, so DoExtras must run
                ' after it to add the club fields.
                rc = hamqth_xml.getCallsign(callsign)
                DoExtras(callsign)
            End If
        Catch ex As Exception
            Dim msg As String
            msg = "The following Error has occured In the HqmQTH_XML routine.  Please report this To the development team." & vbCrLf & ex.Message

            MessageBox.Show(Me, msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' HamCall has no session: every lookup sends the credentials. The reply's callsign element
    ''' carries its values as attributes; an error element's text goes to rc.error.
    ''' </summary>
    Private Sub FetchHamCall(ByVal callsign As String)
        Dim username As String
        Dim pass As String
        Dim url As String
        Dim doc As New System.Xml.XmlDocument

        username = ini.GetString("Lookup", "HAMCALLUSER", "")
        pass = ini.GetString("Lookup", "HAMCALLPASS", "")
        ' The default URL is used when HAMCALLURL isn't set in the ini file.
        url = ini.GetString("Lookup", "HAMCALLURL", "https://hamcall.net/call")
        ' Each value is escaped, so characters such as & or spaces in the password or callsign
        ' can't break the query string.
        url &= "?username=" & Uri.EscapeDataString(username) & "&password=" & Uri.EscapeDataString(pass) &
            "&rawlookup=1&callsign=" & Uri.EscapeDataString(callsign)

        Try
            Using wc As New System.Net.WebClient
                doc.LoadXml(wc.DownloadString(url))
            End Using
            Dim errs As System.Xml.XmlNodeList = doc.GetElementsByTagName("error")
            Dim calls As System.Xml.XmlNodeList = doc.GetElementsByTagName("callsign")
            ' A non-blank error element takes priority over any record, and no callsign element
            ' counts as not found; only the first callsign element is read.
            If errs.Count > 0 AndAlso errs(0).InnerText.Trim <> "" Then
                rc.error = errs(0).InnerText.Trim
            ElseIf calls.Count = 0 Then
                rc.error = "No HamCall record found for " & callsign
            Else
                Dim n As System.Xml.XmlNode = calls(0)
                ' The call is upper-cased, and names and city are title-cased; other attributes
                ' are stored as returned.
                rc.callsign = HamCallField(n, "call").ToUpper
                rc.FirstName = TitleCase(HamCallField(n, "first_name"))
                rc.LastName = TitleCase(HamCallField(n, "last_name"))
                rc.address = HamCallField(n, "address")
                rc.city = TitleCase(HamCallField(n, "city"))
                rc.state = HamCallField(n, "state")
                rc.ZipCode = HamCallField(n, "zip")
                rc.country = HamCallField(n, "country")
                rc.county = HamCallField(n, "county")
                rc.grid = HamCallField(n, "grid")
                rc.latitude = HamCallField(n, "latitude")
                rc.longitude = HamCallField(n, "longitude")
                rc.opclass = HamCallField(n, "class")
                DoExtras(callsign)
            End If
        Catch ex As Exception
            Dim msg As String
            msg = "The following Error has occured In the HamCall routine.  Please report this To the development team." & vbCrLf & ex.Message

            MessageBox.Show(Me, msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' The attribute of that name, else "".
    ''' </summary>
    Private Function HamCallField(ByVal n As System.Xml.XmlNode, ByVal name As String) As String
        If n.Attributes(name) IsNot Nothing Then Return n.Attributes(name).Value.Trim
        Return ""
    End Function
    ''' <summary>
    ''' Same flow as FetchHamQTH, using the QRZ credentials and the long-lived myqrz_xml object.
    ''' </summary>
    Private Sub FetchQRZ(ByVal callsign As String)
        Dim username As String
        Dim pass As String

        username = ini.GetString("Lookup", "QRZUSER", "")
        pass = ini.GetString("Lookup", "QRZPASS", "")

        Try

            If myqrz_xml.isOnline = False Then
                myqrz_xml.doLogin(username, pass)
            End If
            If myqrz_xml.xmlSession.Length > 0 Then
                rc = myqrz_xml.getCallsign(callsign)
                DoExtras(callsign)
            End If
        Catch ex As Exception
            Dim msg As String
            msg = "The following Error has occured In the QRZ_XML routine.  Please report this To the development team." & vbCrLf & ex.Message

            MessageBox.Show(Me, msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the first matching row from the local database whose path LookupType selects, then
    ''' looks up the zip code in a postal database for county and coordinates. The postal path is
    ''' the FCC path with FCCData replaced by postal.
    ''' </summary>
    Private Sub FetchFccSearch(ByVal callsign As String)
        Dim qs As String
        Dim path As String

        path = ""
        If LookupType = TLookupType.FCCLOOK Then
            path = ini.GetString("Lookup", "FCCLOOKPATH", "")
        ElseIf LookupType = TLookupType.CALLSEARCH Then
            path = ini.GetString("Lookup", "CALLSEARCHPATH", "")
        End If
        ' The appended text is the callsign with each single quote doubled, followed by a closing
        ' quote, so sql_template must end just inside an opening quote.
        qs = Module1.sql_template.ToUpper & Replace(callsign, "'", "''") & "'"
        Dim dt As DataTable = lk.GetlkDataTable(qs, path, "fcclookup")
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            rc.callsign = dr("call_sign").ToString
            rc.entityname = TitleCase(dr("entity_name").ToString)
            rc.FirstName = TitleCase(dr("First_name").ToString)
            rc.LastName = TitleCase(dr("last_name").ToString)
            ' pobox is set only when non-empty, so PostXLMResults prints the street address
            ' instead of a blank PO Box line.
            If dr("po_box").ToString <> "" Then rc.pobox = dr("po_box").ToString
            rc.address = dr("street_address").ToString
            rc.city = TitleCase(dr("City").ToString)
            rc.state = dr("state").ToString
            ' Any record with a state is labeled United States; country stays empty otherwise.
            If rc.state <> "" Then rc.country = "United States"
            rc.ZipCode = dr("zip_code").ToString

            ' Closed before the second query, which opens a different database path.
            lk.CloseConnection()
            path = path.Replace("FCCData", "postal")

            ''Fetch zip information
            qs = "select * from zipcodes where zip='" & Replace(Strings.Left(rc.ZipCode, 5), "'", "''") & "'"

            ' Only the first five characters of the zip are matched, so 12345-6789 looks up 12345.
            Dim dt2 As DataTable = lk.GetlkDataTable(qs, path, "zips")
            If dt2.Rows.Count > 0 Then
                Dim dr2 As DataRow = dt2.Rows(0)
                ll.Lat = dr2("latitude")
                ll.Long = dr2("longitude")
                rc.latitude = ll.Lat.ToString
                rc.longitude = ll.Long.ToString
                ' The coordinates and grid come from the zip code's row, not from the station's
                ' street address.
                rc.grid = MyApplication.MaidenheadLocator.LatLongToLocator(ll.Lat, ll.Long)
                rc.county = dr2("County").ToString

            End If
            lk.CloseConnection()
            DoExtras(callsign)
        Else
            ' With no match the connection is still closed, DoExtras is skipped and rc keeps its
            ' blank fields.
            lk.CloseConnection()
            MessageBox.Show(Me, "No external record found for " & callsign)
        End If

    End Sub

    ''' <summary>
    ''' Takes the record as a parameter, which hides the shared rc inside this method. A non-empty
    ''' error prints only the error. The name line prefers first and last name, then entity name,
    ''' then last name alone. The address line shows the PO box when set, otherwise the street.
    ''' County is printed only when present; the other lines appear even when empty.
    ''' </summary>
    Private Sub PostXLMResults(ByVal rc As TFccRec)
        Dim result As String

        If rc.error = "" Then

            result = "Call Sign: " + rc.callsign
            memo1.AppendText(result & vbCrLf)
            If rc.FirstName <> "" Then
                result = "Name: " & rc.FirstName & " " & rc.LastName
            ElseIf rc.entityname <> "" Then
                result = "Entity Name: " & rc.entityname
            Else
                result = "Entity Name: " & rc.LastName
            End If
            memo1.AppendText(result & vbCrLf)
            If rc.pobox <> "" Then
                result = "PO Box: " & rc.pobox
            Else
                result = rc.address
            End If
            memo1.AppendText(result & vbCrLf)
            result = rc.city & " " & rc.state & " " & rc.ZipCode
            memo1.AppendText(result & vbCrLf)
            If rc.county <> "" Then
                result = "County: " & rc.county
                memo1.AppendText(result & vbCrLf)
            End If

            memo1.AppendText(rc.country & vbCrLf)
            memo1.AppendText(rc.latitude & " " & rc.longitude & " " & rc.grid & vbCrLf)
            memo1.AppendText("TenTen: " & rc.tenten & " VP: " & rc.vp & vbCrLf)
            memo1.AppendText("EPC: " & rc.epc & " P070: " & rc.p070 & vbCrLf)
        Else
            memo1.AppendText("!!!! ERROR !!!! -- " & rc.error)
        End If

    End Sub
    ''' <summary>
    ''' Adds club data to rc by exact callsign: the p070 and epc numbers, and the tenten number of a
    ''' member whose status isn't 2. The VP is fetched only when a tenten number was found. Each
    ''' value is put into the SQL with single quotes doubled.
    ''' </summary>
    Private Sub DoExtras(ByVal callsign As String)

        Dim qs As String
        qs = "select number from p070 where callsign='" & Replace(callsign, "'", "''") & "'"
        rc.p070 = dm.ExecuteScalar(qs)
        qs = "select number from epc where callsign='" & Replace(callsign, "'", "''") & "'"
        rc.epc = dm.ExecuteScalar(qs)
        qs = "Select ten from members where status !=2 and callsign='" & Replace(callsign, "'", "''") & "'"
        rc.tenten = dm.ExecuteScalar(qs)
        If rc.tenten <> "" Then
            qs = "select VP from vp where TENTEN='" & Replace(rc.tenten, "'", "''") & "'"
            rc.vp = dm.ExecuteScalar(qs)
        End If

    End Sub

    ''' <summary>
    ''' Saves the position and cancels the close so the form is only hidden; the instance and its
    ''' XML session objects survive for the next lookup.
    ''' </summary>
    Private Sub MyLookup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ini.WriteInteger("MyLookupForm", "Top", Top)
        ini.WriteInteger("MylookupForm", "Left", Left)

        Visible = False
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Shows the first members row matched by sql; with no row, memo1 is left unchanged. Before the
    ''' county lookup the zip is cut or padded to five characters: 123456789 becomes 12345, and 501
    ''' becomes 00501. A blank country shows as United States.
    ''' </summary>
    Private Sub DisplayMember(ByVal sql)
        Dim CS As String
        Dim Name As String
        Dim city As String
        Dim state As String
        Dim zip As String
        Dim country As String
        Dim county As String
        Dim vp As String
        Dim tentenNo As String
        Dim st As Integer

        With dm.GetDataTable(sql, "members")

            If .Rows.Count > 0 Then
                CS = .Rows(0)("callsign").ToString
                tentenNo = .Rows(0)("ten").ToString
                st = .Rows(0)("status")
                Name = TitleCase(.Rows(0)("name").ToString)
                city = TitleCase(.Rows(0)("city").ToString)
                state = .Rows(0)("state").ToString
                zip = .Rows(0)("zipcode").ToString
                If zip.Length > 5 Then
                    zip = zip.Substring(0, 5)
                ElseIf zip.Length < 5 Then

                    zip = zip.PadLeft(5, "0"c)

                End If
                county = dm.ExecuteScalar("select county from zipcodes where zip='" & Replace(zip, "'", "''") & "'")
                country = .Rows(0)("country").ToString
                If country = "" Then country = "United States"
                ' The sql parameter is reused here for the VP query, since the member row has
                ' already been read.
                sql = "select VP from [vp] where TENTEN='" & Replace(tentenNo, "'", "''") & "'"
                vp = dm.ExecuteScalar(sql)

                memo1.Clear()
                memo1.AppendText("Member Lookup Results" + vbCrLf)
                memo1.AppendText(vbCrLf)
                ' Status 2 adds a Silent Key banner, but the record is still shown.
                If st = 2 Then
                    memo1.AppendText("!! Silent Key !!" + vbCrLf)

                End If
                memo1.AppendText("Callsign: " & CS & "  TenTen: " & tentenNo.ToString & vbCrLf)
                memo1.AppendText("Name: " & Name + vbCrLf)
                memo1.AppendText("City: " & city + vbCrLf)
                memo1.AppendText("State: " & state + vbCrLf)
                memo1.AppendText("County: " & county + vbCrLf)
                memo1.AppendText("Postal: " & zip + vbCrLf)

                memo1.AppendText("Country: " & country + vbCrLf)
                If vp <> "" Then
                    memo1.AppendText("VP: " & vp + vbCrLf)
                End If
            End If
        End With

    End Sub
    Public Sub FetchByCall(ByVal Callsign As String)
        Dim sql As String
        ' Upper-cases the callsign to match the stored form and doubles single quotes.
        sql = "select * from members where callsign='" & Callsign.ToUpper.Replace("'", "''") & "'"
        DisplayMember(sql)

    End Sub
    Public Sub FetchBy1010(ByVal tenten As String)
        Dim sql As String
        ' The tenten value is matched as given, without trimming or case change.
        sql = "Select * from members where ten='" & Replace(tenten, "'", "''") & "'"
        DisplayMember(sql)

    End Sub
End Class
