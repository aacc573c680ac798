Imports System.Net
Imports System.IO

''' <summary>
''' Logs in once to the QRZ XML data service; later lookups reuse the session key it returns. The
''' address is [Lookup] QRZURL in the ini, the service's own address when the key is absent.
''' </summary>
Public Class clsQRZXML

    Private dburl As String = ""
    Private QRZData As New System.Data.DataSet("QRZData")
    Private xmlError As String = ""
    Private xmlMessage As String = ""

    Public xmlSession As String = ""
    Private username As String = ""
    Private password As String = ""
    Public isOnline As Boolean = False

    ''' <summary>
    ''' Returns "" when the column is absent. InferSchema only creates columns for elements present
    ''' in a reply.
    ''' </summary>
    Private Function QRZField(ByRef dr As DataRow, ByVal field As String) As String
        QRZField = ""
        If dr.Table.Columns.Contains(field) Then
            QRZField = dr.Item(field).ToString
        End If
    End Function

    ''' <summary>
    ''' Reads one reply into QRZData and takes the session values from it. Every reply carries a
    ''' Session; its Key is missing when the login failed or the session has expired, and then
    ''' isOnline turns False. Returns False when no QRZDatabase object came back.
    ''' </summary>
    Private Function ReadReply(ByVal url As String) As Boolean
        ' Clear removes rows only; tables inferred from earlier replies remain.
        QRZData.Clear()
        Using wc As New WebClient
            Using strm As Stream = wc.OpenRead(url)
                QRZData.ReadXml(strm, System.Data.XmlReadMode.InferSchema)
            End Using
        End Using

        If Not QRZData.Tables.Contains("QRZDatabase") OrElse Not QRZData.Tables.Contains("Session") Then
            MessageBox.Show("Error: failed to receive QRZ Database object", "XML Server Error")
            Return False
        End If

        Dim dr As DataRow = QRZData.Tables("Session").Rows(0)
        xmlSession = QRZField(dr, "Key")
        xmlError = QRZField(dr, "Error")
        xmlMessage = QRZField(dr, "Message")
        isOnline = xmlSession.Length > 0
        Return True
    End Function

    Private Sub loginQRZ()
        Dim url As String = dburl & "?username=" & Uri.EscapeDataString(username) & "&password=" & Uri.EscapeDataString(password)
        Try
            If ReadReply(url) AndAlso Not isOnline Then
                MessageBox.Show(xmlError & vbCrLf & xmlMessage, "QRZ Database Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch excp As Exception
            ' Any network or XML error leaves isOnline at its previous value.
            MessageBox.Show(excp.Message, "XML Error")
        End Try
    End Sub

    ''' <summary>
    ''' Always returns a TFccRec, which is empty when the lookup fails.
    ''' </summary>
    Private Function callQRZ(ByVal cs As String) As TFccRec
        Dim tRec As New TFccRec
        Dim url As String = dburl & "?s=" & Uri.EscapeDataString(xmlSession) & "&callsign=" & Uri.EscapeDataString(cs)
        Try
            If ReadReply(url) Then tRec = WriteBox()
        Catch excp As Exception
            MessageBox.Show(excp.Message, "XML Error")
        End Try
        Return tRec
    End Function

    Private Function WriteBox() As TFccRec
        Dim t As New TFccRec
        Dim ll As MyApplication.MaidenheadLocator.LatLong

        ' Without a Callsign element the session's error, e.g. "Not found: K1ABC", is passed on.
        If Not QRZData.Tables.Contains("Callsign") OrElse QRZData.Tables("Callsign").Rows.Count = 0 Then
            t.error = xmlError
            Return t
        End If

        Dim dr As DataRow = QRZData.Tables("Callsign").Rows(0)
        t.callsign = QRZField(dr, "call").ToUpper
        t.FirstName = TitleCase(QRZField(dr, "fname"))
        t.LastName = TitleCase(QRZField(dr, "name"))
        t.address = QRZField(dr, "addr1")
        t.city = TitleCase(QRZField(dr, "addr2"))
        t.state = QRZField(dr, "state")
        t.ZipCode = QRZField(dr, "zip")
        t.county = QRZField(dr, "county")
        t.country = QRZField(dr, "country")
        t.grid = QRZField(dr, "grid")
        t.latitude = QRZField(dr, "lat")
        t.longitude = QRZField(dr, "lon")
        ' Records without a position get the centre of their grid square, as HamQTH records do.
        If t.latitude = "" And t.grid <> "" Then
            ll = MyApplication.MaidenheadLocator.LocatorToLatLong(t.grid)
            t.latitude = ll.Lat.ToString("n6")
            t.longitude = ll.Long.ToString("n6")
        End If
        t.opclass = QRZField(dr, "class")
        t.effdate = QRZField(dr, "efdate")
        t.expiredate = QRZField(dr, "expdate")
        t.prevcall = QRZField(dr, "p_call")

        Return t
    End Function

    Public Function getCallsign(cs As String) As TFccRec
        Return callQRZ(cs)
    End Function

    Public Sub doLogin(user As String, pword As String)
        ' Once online, later calls with other credentials have no effect.
        If isOnline Then Exit Sub
        username = user
        password = pword
        dburl = ini.GetString("Lookup", "QRZURL", "https://xmldata.qrz.com/xml/current/")
        loginQRZ()
    End Sub

End Class
