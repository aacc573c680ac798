' Looks up amateur radio callsigns through the HamQTH XML service. doLogin must run first: it
' stores the session id that getCallsign puts into every query URL. Each request clears the shared
' QTHData DataSet and refills it from the XML reply, and the wc and strm fields are reused between
' calls. WriteBox maps the first search row into a TFccRec. Failures are shown in message boxes
' instead of being thrown, so callers get an empty record or an unchanged isOnline.
Imports System.Net
Imports System.IO

Public Class clsHamQTH
    Implements IDisposable

    ''' <summary>
    ''' The service address comes from the Lookup section of the ini file, with the public endpoint
    ''' as the default.
    ''' </summary>
    Private dburl As String = ini.GetString("Lookup", "HAMQTHURL", "https://www.hamqth.com/xml.php")
    Private QTHData As New System.Data.DataSet("QData")
    Private wc As System.Net.WebClient
    Private strm As System.IO.Stream
    Private xmlError As String = ""
    Private xmlMessage As String = ""

    Public xmlSession As String = ""
    Public xmlversion As String = ""
    Private username As String = ""
    Private password As String = ""
    Public isOnline As Boolean = False

    ''' <summary>
    ''' InferSchema only creates columns for elements that are present in the reply, so a missing
    ''' field gives an empty string instead of an exception.
    ''' </summary>
    Private Function QTHField(ByRef dr As DataRow, ByVal field As String) As String
        QTHField = ""
        If dr.Table.Columns.Contains(field) Then
            QTHField = dr.Item(field).ToString
        End If
    End Function
    Private Sub loginQTH(ByVal url As String)
        Try
            QTHData.Clear()
            wc = New WebClient
            Try
                strm = wc.OpenRead(url)
                QTHData.ReadXml(strm, System.Data.XmlReadMode.InferSchema)
            Finally
                If strm IsNot Nothing Then strm.Close()
                wc.Dispose()
            End Try

            If Not QTHData.Tables.Contains("HamQTH") Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                Exit Sub
            End If

            ' Assumes the HamQTH table has at least one row. If the session table is absent, the
            ' exception is caught below and shown as an XML Error.
            Dim dr As DataRow = QTHData.Tables("HamQTH").Rows(0)
            xmlversion = QTHField(dr, "version")

            dr = QTHData.Tables("session").Rows(0)
            xmlSession = QTHField(dr, "session_id")
            xmlError = QTHField(dr, "error")
            xmlMessage = QTHField(dr, "message")

            ' Success is decided only by a non-empty session_id. The error and message fields are
            ' shown only when it is empty.
            If (xmlSession.Length > 0) Then
                isOnline = True
            Else
                isOnline = False
                MessageBox.Show(xmlError & vbCrLf & xmlMessage, "HamQTH Database Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch excp As Exception
            MessageBox.Show(excp.Message, "XML Error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new, empty TFccRec on a network or parse failure or a missing HamQTH table, so
    ''' callers cannot tell failure apart from no match.
    ''' </summary>
    Private Function callQTH(ByVal url As String) As TFccRec
        Dim tRec As New TFccRec
        Try
            QTHData.Clear()
            wc = New WebClient
            Try
                strm = wc.OpenRead(url)
                QTHData.ReadXml(strm, System.Data.XmlReadMode.InferSchema)
            Finally
                If strm IsNot Nothing Then strm.Close()
                wc.Dispose()
            End Try

            If Not QTHData.Tables.Contains("HamQTH") Then
                MessageBox.Show("Error: failed to receive HamQTH Database object", "XML Server Error")
                callQTH = tRec
                Exit Function
            End If
            tRec = WriteBox()
            callQTH = tRec
        Catch excp As Exception
            MessageBox.Show(excp.Message, "XML Error")
            callQTH = tRec
        End Try
    End Function
    Private Function WriteBox() As TFccRec
        Dim t As New TFccRec
        Dim ll As MyApplication.MaidenheadLocator.LatLong
        If Not QTHData.Tables.Contains("search") Then
            WriteBox = t
        ElseIf QTHData.Tables("search").Rows.Count = 0 Then
            WriteBox = t
        Else
            Dim dr As DataRow = QTHData.Tables("search").Rows(0)
            t.callsign = QTHField(dr, "callsign").ToUpper
            t.FirstName = TitleCase(QTHField(dr, "nick"))
            t.entityname = TitleCase(QTHField(dr, "adr_name"))
            ' The three street lines are joined with single spaces even when empty: "1 Main St",
            ' "" and "" give "1 Main St  ".
            t.address = QTHField(dr, "adr_street1") & " "
            t.address &= QTHField(dr, "adr_street2") & " "
            t.address &= QTHField(dr, "adr_street3")
            t.city = TitleCase(QTHField(dr, "adr_city"))
            t.state = QTHField(dr, "us_state")
            t.ZipCode = QTHField(dr, "adr_zip")
            t.county = QTHField(dr, "us_county")
            t.grid = QTHField(dr, "grid")

            ' Latitude and longitude are worked out from the grid locator and formatted to six
            ' decimals in the current culture's number format.
            ll = MyApplication.MaidenheadLocator.LocatorToLatLong(t.grid)
            t.latitude = ll.Lat.ToString("n6")
            t.longitude = ll.Long.ToString("n6")

            t.country = QTHField(dr, "adr_country")


            WriteBox = t
        End If

    End Function
    Public Function getCallsign(cs As String) As TFccRec
        Dim trec As New TFccRec
        Dim url As String = dburl & "?id=" & xmlSession & "&callsign=" & cs & "&prg=PSKExpress"
        Return callQTH(url)
    End Function
    Public Sub doLogin(user As String, pword As String)
        ' Does nothing once a session exists, so a new login needs isOnline cleared first.
        If isOnline Then Exit Sub
        username = user
        password = pword
        ' Credentials are escaped so that characters such as & or = in a password cannot split the
        ' query string.
        Dim loginurl As String = dburl & "?u=" & Uri.EscapeDataString(username) & "&p=" & Uri.EscapeDataString(password)
        loginQTH(loginurl)
    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The WebClient and stream are disposed only if a request left them set; disposedValue
        ' makes repeated Dispose calls harmless.
        If Not Me.disposedValue Then
            If disposing Then
                QTHData.Dispose()
                If wc IsNot Nothing Then wc.Dispose()
                If strm IsNot Nothing Then strm.Dispose()

            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to Dispose().
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
