''' <summary>
''' Edits the operator's personal details held in MyPersonal through a dialog. Load fills the
''' country list from the QTH database, and the first activation copies MyPersonal into the fields
''' and shows the latitude and longitude derived from the grid locator. OK checks that a VP number
''' has an effective date, copies every field back into MyPersonal, calls ini.Flush and closes with
''' DialogResult.OK.
''' </summary>
Public Class Personal
    ''' <summary>
    ''' Lets ReadConfig run only on the first activation, so switching back to the dialog does not
    ''' overwrite edits that have not been saved.
    ''' </summary>
    Private isactive As Boolean = False

    Private Sub SetLatLon(grid As String)
        Dim LL As MyApplication.MaidenheadLocator.LatLong = MyApplication.MaidenheadLocator.LocatorToLatLong(grid)
        ' Zero and positive values get the N or E prefix; negative values get S or W with the sign
        ' dropped, to six decimals, so a latitude of -33.5 shows as "S33.500000".
        If LL.Lat >= 0.0 Then
            lblLatitude.Text = "N" & LL.Lat.ToString("f6")
        Else
            lblLatitude.Text = "S" & Math.Abs(LL.Lat).ToString("f6")
        End If
        If LL.Long >= 0.0 Then
            lblLongitude.Text = "E" & LL.Long.ToString("f6")
        Else
            lblLongitude.Text = "W" & Math.Abs(LL.Long).ToString("f6")
        End If
    End Sub

    Private Sub ReadConfig()
        edsCallsign.Text = MyPersonal.callsign
        edTenTen.Text = MyPersonal.tenten
        edVP.Text = MyPersonal.vp
        edEPC.Text = MyPersonal.epc
        edP070.Text = MyPersonal.p070
        edFirstName.Text = MyPersonal.FirstName
        edLastName.Text = MyPersonal.LastName
        edAddress1.Text = MyPersonal.Address1
        edCity.Text = MyPersonal.City
        edstate.Text = MyPersonal.State
        edzip.Text = MyPersonal.Zipcode
        edEmail.Text = MyPersonal.EmailAddress
        edCounty.Text = MyPersonal.County
        edvpdate.Text = MyPersonal.VPDate
        edGrid.Text = MyPersonal.Grid6
        ' This only matches an entry because Load has already filled cboDX before the first
        ' Activated event.
        cboDX.SelectedItem = MyPersonal.Country
        If edGrid.Text <> "" Then SetLatLon(edGrid.Text)
    End Sub

    Private Sub WriteConfig()
        MyPersonal.callsign = edsCallsign.Text
        MyPersonal.tenten = edTenTen.Text
        MyPersonal.vp = edVP.Text
        MyPersonal.epc = edEPC.Text
        MyPersonal.p070 = edP070.Text
        MyPersonal.FirstName = edFirstName.Text
        MyPersonal.LastName = edLastName.Text
        MyPersonal.Address1 = edAddress1.Text
        MyPersonal.City = edCity.Text
        MyPersonal.State = edstate.Text
        MyPersonal.Zipcode = edzip.Text
        MyPersonal.EmailAddress = edEmail.Text
        MyPersonal.County = edCounty.Text
        MyPersonal.Grid6 = edGrid.Text
        MyPersonal.VPDate = edvpdate.Text
        MyPersonal.Country = CStr(cboDX.SelectedItem)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A VP number with no date is rejected, while an empty VP number skips the check.
        If edVP.Text <> "" And edvpdate.Text = "" Then
            Dim message As String = "You must set a VP effective date to go along with a VP number"
            Dim icon As MessageBoxIcon = MessageBoxIcon.Exclamation
            MessageBox.Show(Me, message, "Effective VP Date", MessageBoxButtons.OK, icon)
            ' Any DialogResult other than None closes a modal dialog, so this keeps the dialog
            ' open without writing anything.
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If

        WriteConfig()
        ini.Flush()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' An empty grid leaves the latitude and longitude labels as they were.
    ''' </summary>
    Private Sub edGrid_Leave(sender As Object, e As EventArgs) Handles edGrid.Leave
        If edGrid.Text <> "" Then SetLatLon(edGrid.Text)
    End Sub

    Private Sub Personal_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If (isactive = False) Then
            ReadConfig()
            Me.BackColor = FormColor
            Me.ForeColor = LabelColor
            isactive = True
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    End Sub

    Private Sub Personal_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.cboDX.Items.Clear()
        Dim sql As String = "select name from country order by name"
        cboDX.Items.Clear()
        Dim dt As DataTable = dm.GetDataTable(sql, "QTH")
        ' Each row adds its first column, the country name, in the alphabetical order the query
        ' returns.
        For Each row As DataRow In dt.Rows
            cboDX.Items.Add(row.Item(0))
        Next

    End Sub
End Class
