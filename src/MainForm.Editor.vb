' Drives the contact editor and the menu commands around it. On the first activation the form
' reads the home grid, opens its companion windows, trims the contest table when Open Season is
' configured, and clears the editor. Leaving the callsign box checks the call, copies band and
' mode into logrecord, and lists earlier contacts. Outside edit mode it then runs CheckLookups,
' which merges data from the log, DB95, members and the external lookup into the editor fields.
' Choosing a county derives the grid square and the bearing. ClearEditor and SetEditMode do
' nothing until isactive is set.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each table menu item follows this pattern: it builds a fixed select-all query and passes it,
    ''' with a caption, to a new frmDataUtility through Execute. The dialog is then shown modally
    ''' over this form, so its grid is filled before it appears.
    ''' </summary>
    Private Sub DXCusterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DXCusterToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from DXClusters"
        f.Execute(sql, "DX Cluster Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub EPCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EPCToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from EPC"
        f.Execute(sql, "EPC Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub ModesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModesToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from modes"
        f.Execute(sql, "Mode Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub OMXYLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OMXYLToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from OMXYL"
        f.Execute(sql, "OM/XYL Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub P070ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles P070ToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from P070"
        f.Execute(sql, "P070 Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub PrefixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrefixToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from prefix"
        f.Execute(sql, "Prefix Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub StateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StateToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from state"
        f.Execute(sql, "US State Table")
        f.ShowDialog(Me)
    End Sub

    Private Sub TenTenUSersDB95ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TenTenUSersDB95ToolStripMenuItem.Click
        Dim f As New frmDataUtility
        Dim sql As String = "Select * from DB95"
        f.Execute(sql, "DB95 User Table")
        f.ShowDialog(Me)
    End Sub


    ''' <summary>
    ''' Only "10M" enables the ten-ten and VP fields and their labels. Any other band, or no
    ''' selection, disables all four. Each Enabled value is the Boolean result of comparing band
    ''' with "10M".
    ''' </summary>
    Private Sub log_band_SelectedIndexChanged(sender As Object, e As EventArgs) Handles log_band.SelectedIndexChanged
        Dim band As String = log_band.SelectedItem
        log_tenten.Enabled = band = "10M"
        log_vp.Enabled = band = "10M"
        log_lbltenten.Enabled = band = "10M"
        log_lblvp.Enabled = band = "10M"
        ' The band is saved to the settings (and the ini file) as well as to the current record.
        AppSettings.CurrentBand = band
        logrecord.band = band

    End Sub


    ''' <summary>
    ''' Activated fires whenever the form regains focus. The whole body runs only while isactive is
    ''' False, and it sets isactive True near the end, so later activations skip the setup.
    ''' </summary>
    Private Sub MainForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim sing As String
        Dim sql As String
        Dim dt As DataTable
        If isactive = False Then
            ' A missing callsign in the ini Personal section opens the Personal dialog modally.
            ' This happens before MyPersonal.Grid6 is read for the home position.
            If ini.GetString("Personal", "Callsign", "") = "" Then
                Dim f As New Personal
                f.ShowDialog()
            End If

            ' HomePos must be assigned before UpdateBearingDistance, which compares against it.
            ' Passing HomePos itself takes the equal-coordinates branch, so the status line starts
            ' at bearing 0 and distance 0.
            HomePos = MyApplication.MaidenheadLocator.LocatorToLatLong(MyPersonal.Grid6)
            UpdateBearingDistance(HomePos)

            ' The scoreboard is created and shown only once; on later passes through here the
            ' existing window is refreshed.
            If Scoreboard Is Nothing Then
                Scoreboard = New Score
                Scoreboard.Show()
            Else
                Scoreboard.Refreshme()
            End If

            If AppSettings.LogShowCluster = True Then LaunchCluster()
            If AppSettings.LogShowPwork = True Then
                ' PrevWork and RadioControl instances are reused if they already exist. The radio
                ' window is shown with this form as its owner, and the matching menu item is
                ' ticked.
                If Pworked Is Nothing Then
                    Pworked = New PrevWork
                End If
                Pworked.Show()
            End If
            If AppSettings.LogShowRadio = True Then
                If radio Is Nothing Then
                    radio = New RadioControl
                End If
                radio.Show(Me)
                mnuRadioContgrol.Checked = True
            End If
            MyExtLookup.Visible = AppSettings.LogShowExternal
            'check to see if this it open season and check the configuration
            sing = dm.ExecuteScalar("select Name from contest where name='Open Season'")
            If sing <> "" Then
                sql = "select * from contest"
                dt = dm.GetDataTable(sql, "temp")
                For Each row As DataRow In dt.Rows
                    sing = row.Item("Name").ToString
                    Dim key = row.Item("pkey").ToString
                    If sing <> "Winter Phone" And sing <> "Summer Phone" And sing <> "Sprint" Then
                        ' pkey is read from the same table and concatenated unquoted, so this
                        ' deletes exactly the row just visited.
                        sql = "delete from contest where pkey=" & key
                        dm.ExecuteNonQuery(sql)
                    End If
                Next
            End If
            MenuStrip1.BackColor = Me.BackColor
            MenuStrip1.Renderer = New clsMenuRenderer
            SetEditMode(False)
            Timer1.Enabled = True
            ' isactive is set before ClearEditor is called, because ClearEditor does nothing while
            ' isactive is False.
            isactive = True
            ClearEditor()
            If MyPersonal.Country = "" Then
                MessageBox.Show(Me, "Please update Personal Configuration To include your home country", "Update Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Formats the bearing and distance from HomePos to loc into the status strip. AppSettings.UOM
    ''' selects the unit: 0 keeps kilometres, 1 converts to nautical miles and 2 converts to statute
    ''' miles. The result of Distance is therefore treated as kilometres.
    ''' </summary>
    Private Sub UpdateBearingDistance(ByVal loc As MyApplication.MaidenheadLocator.LatLong)

        Dim distanced As Double
        Dim bearing As Double
        Dim multiplier As Double
        Dim output As String = ""

        Select Case AppSettings.UOM
            Case 0
                multiplier = 1
                output = " KM"
            Case 1
                multiplier = 0.539956803
                output = " NM"
            Case 2
                multiplier = 0.621371192
                output = " SM"
        End Select

        ' Identical coordinates bypass Azimuth and Distance and report 0 for both, as on startup
        ' when loc is HomePos.
        If loc.Lat = HomePos.Lat And loc.Long = HomePos.Long Then
            bearing = 0
            distanced = 0
        Else
            bearing = MyApplication.MaidenheadLocator.Azimuth(HomePos, loc)
            distanced = MyApplication.MaidenheadLocator.Distance(HomePos, loc)
        End If
        ' Both values are shown with one decimal. For example, a bearing of 123.4 with 250 km and
        ' UOM 1 gives 250 × 0.539956803 = 134.99, shown as "Bearing 123.4° True    Distance: 135.0
        ' NM".
        stBD.Text = "Bearing " & bearing.ToString("F1") & "° True    Distance: " & (distanced * multiplier).ToString("F1") & output

    End Sub


    ''' <summary>
    ''' Scoreboard is used without a Nothing check; it relies on the instance created during the
    ''' first activation.
    ''' </summary>
    Private Sub ShowScoreboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowScoreboardToolStripMenuItem.Click
        If Scoreboard.Visible = False Then
            Scoreboard.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Text is copied into logrecord only when the box is not focused, which is when code sets the
    ''' text. Typed callsigns reach logrecord through the Leave handler instead.
    ''' </summary>
    Private Sub log_callsign_TextChanged(sender As Object, e As EventArgs) Handles log_callsign.TextChanged
        If log_callsign.Focused = False Then
            logrecord.callsign = log_callsign.Text
        End If
    End Sub

    Private Sub log_callsign_Leave(sender As Object, e As EventArgs) Handles log_callsign.Leave
        Dim call2, sql As String

        ' This runs before the empty check, so the cluster button state is refreshed even when the
        ' box is left blank.
        EnableClusterButton()

        If log_callsign.Text <> "" Then
            log_callsign.Text = log_callsign.Text.Trim

            call2 = log_callsign.Text
            Dim regex As Regex
            ' The only validity test is that the callsign contains at least one digit. "W1AW"
            ' passes; "ABC" shows the warning and returns focus to the box without touching
            ' logrecord.
            regex = New Regex("\d+", RegexOptions.IgnoreCase)
            If regex.Match(call2).Success = False Then
                MessageBox.Show(Me, "The callsign entered does Not appear to be a valid callsign", "Invalid Callsign", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                log_callsign.Focus()
                Exit Sub
            End If
            ' Band and mode are re-read from the combos on every leave, so logrecord follows the
            ' current selections.
            logrecord.band = log_band.SelectedItem
            logrecord.mode = log_modes.SelectedItem
            ' set mobile flag if present.
            log_mobile.Checked = call2.Contains("/M")
            ' if set record it 
            If log_mobile.Checked = True Then logrecord.MOBILE = "Y"

            logrecord.callsign = call2

            ' Outside edit mode, every earlier contact with this exact callsign is bound to the
            ' PrevWork grid, newest first. Quotes in the callsign are doubled for the SQL literal.
            If Not EditMode Then
                ' show previous work
                If Pworked IsNot Nothing Then
                    Dim mymode As String = AppSettings.CurrentMode
                    sql = "select band,mode,Country,state,Date_time from log where callsign='" & Replace(call2, "'", "''") & "' order by date_time desc"
                    Dim dt = dm.GetDataTable(sql, "pworked")
                    Pworked.dgv.DataSource = dt
                    Pworked.dgv.AutoResizeColumns()
                    Pworked.Text = "Previously wored for " & call2
                End If

            End If

            ' Default reports come from the RCV and SNT columns of the modes row named for
            ' logrecord.mode, which was set from log_modes just above.
            If AppSettings.AutoFillRSTR Then
                log_rstr.Text = dm.ExecuteScalar("select RCV from modes where name='" & Replace(logrecord.mode, "'", "''") & "'")
            End If
            If AppSettings.AutoFillRSTS Then
                log_rsts.Text = dm.ExecuteScalar("select SNT from modes where name='" & Replace(logrecord.mode, "'", "''") & "'")
            End If
            ' Only non-empty report text is copied, so a blank box leaves the value already on
            ' logrecord unchanged.
            If log_rstr.Text <> "" Then logrecord.rstr = log_rstr.Text
            If log_rsts.Text <> "" Then logrecord.rsts = log_rsts.Text

            ' Lookups are skipped in edit mode, so reopening an existing record does not overwrite
            ' its fields with looked-up data.
            If Not EditMode Then
                CheckLookups()
            End If
            Application.DoEvents()
        End If
    End Sub


    ''' <summary>
    ''' Fills the editor from up to four sources. Previous log entries, DB95 and members are each
    ''' queried only if enabled and only while f is still False, so at most one of them supplies
    ''' data. The external lookup then runs if enabled: it fills only fields that are still blank,
    ''' except the numbered fields. The controls are written only if some source matched.
    ''' </summary>
    Private Sub CheckLookups()
        Dim callsign As String = ""
        Dim name As String = ""
        Dim county As String = ""
        Dim state As String = ""
        Dim country As String = ""
        Dim city As String = ""
        Dim f As Boolean
        Dim prevWork As String = ""
        Dim postal As String = ""
        Dim grid As String = ""
        Dim prefix As String = ""
        Dim sufix As String
        Dim ten As Integer = 0
        Dim vp As Integer = 0
        Dim epc As Integer = 0
        Dim p070 As Integer = 0

        callsign = log_callsign.Text
        ' A callsign containing "/" is split by ParseCallsign. All queries below use the base
        ' callsign, and the prefix and suffix steer which location data is trusted.
        If callsign.Contains("/") Then

            Dim res = ParseCallsign(callsign)
            callsign = res.callsign
            sufix = res.sufix
            prefix = res.prefix
        Else
            prefix = ""
            sufix = ""
        End If

        If AppSettings.CheckPWork And f = False Then
            ' Only the newest matching log row is used.
            prevWork = "select name, tenten,vp,epc,p070,country,state,county,city from log where callsign='" & Replace(callsign, "'", "''") & "' order by Date_time desc"
            Dim dt = dm.GetDataTable(prevWork, "prevwork")
            If dt.Rows.Count > 0 Then
                f = True
                Dim row As DataRow = dt.Rows(0)
                name = row.Item("Name").ToString
                ' get the name even tho not in member data base
                ' if no prefix or Sufix
                If sufix = "" And prefix = "" Then
                    country = row.Item("Country").ToString
                    state = row.Item("State").ToString
                    county = TitleCase(row.Item("County").ToString)
                    city = TitleCase(row.Item("City").ToString)
                ElseIf prefix <> "" Then
                    country = LocateCountry(prefix)
                End If
                ' TenTen and VP are parsed with TryParse, so empty or non-numeric text leaves 0,
                ' which later displays as blank.
                If AppSettings.CurrentBand = "10M" Then
                    Integer.TryParse(row.Item("TenTen").ToString, ten)
                    Integer.TryParse(row.Item("VP").ToString, vp)
                End If
                ' EPC and P070 are converted straight from the row rather than parsed, so these
                ' columns must hold numbers.
                epc = row.Item("EPC")
                p070 = row.Item("P070")
            End If
        End If



        If AppSettings.CheckDB95 And f = False Then
            prevWork = "Select * from DB95 where callsign='" & Replace(callsign, "'", "''") & "'"
            Dim dt = dm.GetDataTable(prevWork, "db95")
            If dt.Rows.Count > 0 Then
                f = True
                Dim row As DataRow = dt.Rows(0)

                ' DB95 runs only when no log row matched, so ten is still 0 here and the TenTen
                ' text is converted implicitly to Integer.
                If AppSettings.CurrentBand = "10M" Then ten = row.Item("TenTen").ToString
                ' The QTH is read only when there is no suffix. A two-character value is taken as
                ' a US state, for example "OH" gives state OH and country United States. Any other
                ' value is taken as the country name.
                If sufix = "" Then
                    postal = row.Item("QTH").ToString
                    If postal.Length = 2 Then
                        state = postal
                        If country = "" Then country = "United States"
                    Else
                        If country = "" Then country = postal
                    End If
                End If
            End If
        End If


        If AppSettings.CheckMembers And f = False Then
            ' Rows with status 2 are excluded. When several rows match, ordering by TEN descending
            ' makes the highest TEN the one used.
            prevWork = "Select * from members where callsign='" & Replace(callsign, "'", "''") & "' and status <> 2 order by TEN desc"
            Dim dt = dm.GetDataTable(prevWork, "members")
            If dt.Rows.Count > 0 Then
                f = True
                Dim row As DataRow = dt.Rows(0)
                If AppSettings.CurrentBand = "10M" Then ten = row.Item("ten").ToString
                If name = "" Then
                    ' Only the first word of the member name is kept, so "John Smith" becomes
                    ' "John".
                    name = row.Item("name").ToString.Split(" "c)(0)
                End If
                ' Member location is used only for a bare callsign or an "M" suffix. The country
                ' comes from the base callsign, or from the prefix when one was given.
                If sufix = "" Or sufix = "M" Then
                    If city = "" Then
                        city = TitleCase(row.Item("City").ToString)
                    End If
                    If state = "" Then
                        state = row.Item("State").ToString
                    End If
                    If prefix = "" Then
                        If country = "" Then
                            country = LocateCountry(callsign)
                        End If
                    Else
                        If country = "" Then
                            country = LocateCountry(prefix)
                        End If
                    End If
                End If

            End If
        End If

        If MyExtLookup IsNot Nothing And AppSettings.CheckExternal Then
            MyExtLookup.Getcall(callsign)
            ' A record found here also fills the editor, keeping what an earlier source found. Its
            ' numbered fields replace earlier values whenever they are non-empty, and
            ' Convert.ToInt32 throws on non-numeric text.
            f = f Or rc.callsign <> ""
            If name = "" Then name = rc.FirstName
            If rc.tenten <> "" Then ten = Convert.ToInt32(rc.tenten)
            If rc.vp <> "" Then vp = Convert.ToInt32(rc.vp)
            If rc.epc <> "" Then epc = Convert.ToInt32(rc.epc)
            If rc.p070 <> "" Then p070 = Convert.ToInt32(rc.p070)
            If county = "" Then county = TitleCase(rc.county)
            If country = "" Then country = TitleCase(rc.country)
            If city = "" Then city = TitleCase(rc.city)
            If state = "" Then state = rc.state
            ' The grid is only ever filled from this source; the database branches above leave it
            ' blank.
            If grid = "" Then grid = rc.grid
        End If


        ' When nothing matched, the editor fields keep whatever was typed.
        If f Then
            log_name.Text = name

            If AppSettings.CurrentBand = "10M" Then
                ' A zero number is shown as an empty box rather than "0". The ten-ten and VP boxes
                ' are touched only on 10M.
                If ten <> 0 Then
                    log_tenten.Text = ten.ToString
                Else
                    log_tenten.Text = ""
                End If
                If vp <> 0 Then
                    log_vp.Text = vp.ToString
                Else
                    log_vp.Text = ""
                End If
            End If

            If epc <> 0 Then
                log_epc.Text = epc.ToString
            Else
                log_epc.Text = ""
            End If

            If p070 <> 0 Then
                log_p070.Text = p070.ToString
            Else
                log_p070.Text = ""
            End If


            ' Only the exact text "United States" selects US mode. rbUS_Click is called in both
            ' branches after the radio button is set, so its effect on the lists happens before
            ' log_qth is assigned.
            If country = "United States" Then
                rbUS.Checked = True
                rbUS_Click(Me, Nothing)
                log_qth.Text = state
                log_county.Text = county
            Else
                rbDX.Checked = True
                rbUS_Click(Me, Nothing)
                ' The DX country is matched with a LIKE substring, and the first name returned is
                ' selected. An empty country string matches any row.
                log_qth.SelectedItem = dm.ExecuteScalar("select name from country where name like '%" & Replace(country, "'", "''") & "%'")
            End If
            log_city.Text = city
            log_grid.Text = grid.ToUpper
        End If
        f = False
    End Sub

    ''' <summary>
    ''' Calls made before the first activation completes are ignored, leaving EditMode unchanged.
    ''' </summary>
    Private Sub SetEditMode(value As Boolean)
        If isactive Then
            EditMode = value
        End If
    End Sub

    ''' <summary>
    ''' Resets the highlight colours and every editor field. It then replaces logrecord with a new
    ''' TCurrentRecord, so nothing from the previous contact carries into the next one. Focus moves
    ''' to the callsign box only outside edit mode.
    ''' </summary>
    Private Sub ClearEditor()
        If isactive Then
            log_callsign.BackColor = Color.White
            log_tenten.BackColor = Color.White
            log_vp.BackColor = Color.White
            log_qth.BackColor = Color.White
            log_county.BackColor = Color.White
            log_modes.BackColor = Color.White
            log_mobile.Checked = False

            log_callsign.Clear()
            log_tenten.Clear()
            log_name.Clear()
            rbUS.Checked = True
            log_mobile.Checked = False
            log_qth.SelectedIndex = -1
            log_city.Clear()
            log_county.SelectedIndex = -1
            log_county.Text = ""
            log_grid.Clear()
            log_rstr.Clear()
            log_rsts.Clear()
            log_vp.Clear()
            log_epc.Clear()
            log_p070.Clear()
            log_notes.Clear()
            hascallnote.Visible = False
            lblOMXYL.Text = ""
            lblOMXYL.Visible = False

            If Not EditMode Then log_callsign.Focus()
            stBD.Text = ""

            If MyExtLookup IsNot Nothing Then MyExtLookup.memo1.Clear()

            logrecord = New TCurrentRecord
            EnableClusterButton()
        End If

    End Sub

    Private Sub log_btnclear_Click(sender As Object, e As EventArgs) Handles log_btnclear.Click, ClearEditorToolStripMenuItem.Click
        ' The literal 0 converts implicitly to False, so this turns edit mode off.
        SetEditMode(0)
    End Sub

    ''' <summary>
    ''' Both a state and a county must be selected; otherwise the handler exits before touching
    ''' logrecord.
    ''' </summary>
    Private Sub log_county_SelectedIndexChanged(sender As Object, e As EventArgs) Handles log_county.SelectedIndexChanged
        Dim coorinits As MyApplication.MaidenheadLocator.LatLong = Nothing
        Dim qth As String
        Dim county As String
        Dim sql As String
        Dim dt As DataTable

        log_county.BackColor = Color.White
        qth = log_qth.SelectedItem
        county = log_county.SelectedItem
        If qth Is Nothing Or county Is Nothing Then Exit Sub
        logrecord.county = county
        sql = "select latitude,longitude from county where name='" & Replace(county, "'", "''") & "' and state='" & Replace(qth, "'", "''") & "'"
        dt = dm.GetDataTable(sql, "geo")
        ' A county row for this state must exist, because Rows(0) is read without checking the row
        ' count.
        coorinits.Lat = dt.Rows(0).Item("latitude")
        coorinits.Long = dt.Rows(0).Item("longitude")
        ' A zero in either coordinate is treated as unknown, so the grid and the bearing keep
        ' their previous values.
        If coorinits.Lat <> 0 And coorinits.Long <> 0 Then
            log_grid.Text = MyApplication.MaidenheadLocator.LatLongToLocator(coorinits)
            UpdateBearingDistance(coorinits)

        End If
        If AppSettings.CurrentBand = "10M" Then CheckStatus()
    End Sub


    Private Sub OpenPublicFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenPublicFolderToolStripMenuItem.Click
        ' Opens PublicFolder through the shell "open" verb, showing it in a normal window.
        ShellExecute(Me.Handle, "open", PublicFolder, 0, 0, vbNormalFocus)

    End Sub

    Private Sub UpdateDatabasesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateDatabasesToolStripMenuItem.Click
        Dim f As New DataUpdate
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' After the user confirms and picks a file, ADIFExport writes every record and reports
    ''' progress on pb1. The progress bar is then hidden and the grid refreshed.
    ''' </summary>
    Private Sub ADIFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ADIFToolStripMenuItem.Click
        Dim msg As String = "This process will Export all records to a formated ADIF file.  Do you wnat to contine?"
        If MessageBox.Show(Me, msg, "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            SaveFileDialog1.Filter = "ADIF Files|*.adi;*.adif|All Files|*.*"
            SaveFileDialog1.DefaultExt = ".adi"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                Adif.ADIFExport(SaveFileDialog1.FileName, pb1)
                pb1.Visible = False
                RefreshData()
                msg = "Export is complete"
                MessageBox.Show(Me, msg)
            End If
        End If
    End Sub

    Private Sub AutoSizeColumnsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoSizeColumnsToolStripMenuItem.Click
        Dim result As DialogResult
        ' Resizing measures every row of the log grid, so the user confirms first and a wait
        ' cursor is shown meanwhile.
        result = MessageBox.Show(Me, "This process may take some time depending on the number of records in the database, are you sure", "Column Resize", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If result = DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            dgv.AutoResizeColumns()
            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub MemberLookupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MemberLookupToolStripMenuItem.Click
        Dim msg As String = ""

        ' Numeric input is treated as a 10-10 number and anything else as a callsign. A cancelled
        ' InputBox returns "", which is not numeric, so FetchByCall receives an empty string.
        msg = InputBox("Enter a callsign or 10-10 number", "Get Member Infromation")
        If MyExtLookup.Visible = False Then
            MyExtLookup.Visible = True
        End If

        If IsNumeric(msg) Then
            MyExtLookup.FetchBy1010(msg)
        Else
            MyExtLookup.FetchByCall(msg)
        End If

    End Sub

    Private Sub VPLookupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VPLookupToolStripMenuItem.Click
        ' get vp number
        Dim vpnumber As String = ""
        Dim sql As String
        Dim result As String
        Dim msg As String
        vpnumber = InputBox("Enter a VP number", "Get Member Infromation")
        ' The VP number must be numeric before it is concatenated unquoted into the query. The vp
        ' table maps it to a TENTEN number, which is then fetched like a 10-10 lookup.
        If vpnumber <> "" And IsNumeric(vpnumber) Then
            sql = "select TENTEN from vp where VP=" & vpnumber
            result = dm.ExecuteScalar(sql)
            If result <> "" Then
                If MyExtLookup.Visible = False Then
                    MyExtLookup.Visible = True
                End If
                MyExtLookup.FetchBy1010(result)
            Else
                msg = "Either no active recrod was found or VP number was not in a numerical format"
                MessageBox.Show(Me, msg)
            End If

        Else
            msg = "Either no active recrod was found or VP number was not in a numerical format"
            MessageBox.Show(Me, msg)
        End If

    End Sub

    ''' <summary>
    ''' Builds the CSV from the column names of log. Each field is quoted and inner quotes are
    ''' doubled, so She said "hi" becomes "She said ""hi""". The trailing comma of each line is cut
    ''' off.
    ''' </summary>
    Private Sub CSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSVToolStripMenuItem.Click
        Dim sql As String

        Dim header As String()
        Dim csv As New StringBuilder
        header = dm.GetColumnNames("log")
        Dim s As String = Join(header, ",")
        csv.AppendLine(s)

        sql = "select * from log"
        Dim dt = dm.GetDataTable(sql, "records")
        s = ""

        For Each row As DataRow In dt.Rows
            s = ""
            For Each col As String In header
                s = s & """" & row(col).ToString.Replace("""", """""") & ""","
            Next
            csv.AppendLine(s.Substring(0, s.Length - 1))

        Next
        ' The file name is appended directly to PublicFolder, so that path must end with a
        ' separator. WriteAllText replaces any existing file.
        Dim output As String = PublicFolder & "GeneralLog.csv"
        ' save file
        File.WriteAllText(output, csv.ToString)
        ' set message to user
        MessageBox.Show(Me, "Log expxorted to: " & output)
    End Sub

    Private Sub txbtnUpdate_Click(sender As Object, e As EventArgs)
        ' Changes are pushed through da only when the dataset reports pending changes.
        If ds.HasChanges Then
            da.Update(ds, 0)
        End If
    End Sub

    Private Sub Win1010ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Win1010ToolStripMenuItem.Click
        Dim f As New Win1010Import
        f.ShowDialog(Me)
        ' The grid is refreshed after the import dialog closes, so imported rows appear.
        RefreshData()
    End Sub


    Private Sub TruncateLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TruncateLogToolStripMenuItem.Click
        ' Empties the whole log table through dm.ClearTable, then reloads the grid.
        dm.ClearTable("log")
        RefreshData()
    End Sub


    Private Sub InitilizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitilizeToolStripMenuItem.Click
        Dim f As New AwardInit
        f.ShowDialog(Me)
        ' Disposed here, not later on the finalizer thread, where its layout may measure with fonts already finalized.
        f.Dispose()
    End Sub

    Private Sub log_btnadd_Click(sender As Object, e As EventArgs) Handles log_btnadd.Click
        AddLogRecord()
    End Sub

    ''' <summary>
    ''' Unlike the menu delete, the button also clears the editor and turns edit mode off, whatever
    ''' answer the confirmation got.
    ''' </summary>
    Private Sub log_btnDelete_Click(sender As Object, e As EventArgs) Handles log_btnDelete.Click
        DeleteLogRecord()
        ClearEditor()
        EditMode = False
    End Sub
    Private Sub log_btnpdate_Click(sender As Object, e As EventArgs) Handles log_btnpdate.Click
        UpdateLogRecord()
    End Sub
    Private Sub log_btnInfo_Click(sender As Object, e As EventArgs) Handles log_btnInfo.Click
        DoInfo()
    End Sub

    Private Sub log_btnupdate_Click(sender As Object, e As EventArgs) Handles log_btnupdate.Click
        DoCallsignNote()
    End Sub


    Private Sub mnuNote_Click(sender As Object, e As EventArgs) Handles mnuNote.Click
        DoCallsignNote()
    End Sub

    Private Sub mnuInfo_Click(sender As Object, e As EventArgs) Handles mnuInfo.Click
        DoInfo()
    End Sub
    Private Sub mnuUpdate_Click(sender As Object, e As EventArgs) Handles mnuUpdate.Click
        UpdateLogRecord()
    End Sub
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        DeleteLogRecord()
    End Sub
    Private Sub mnuAdd_Click(sender As Object, e As EventArgs) Handles mnuAdd.Click
        AddLogRecord()
    End Sub


    ''' <summary>
    ''' Uses the callsign in the editor, or asks for one when the box is empty. A cancelled prompt
    ''' passes an empty callsign to NoteEdit.
    ''' </summary>
    Private Sub DoCallsignNote()
        Dim callsign As String
        If log_callsign.Text = "" Then
            callsign = InputBox("Enter a callsign for this note", "Callsign Notes")
        Else
            callsign = log_callsign.Text
        End If
        Dim f As New NoteEdit(callsign)
        f.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Info only makes the external lookup window visible; it starts no new lookup.
    ''' </summary>
    Private Sub DoInfo()
        If MyExtLookup.Visible = False Then
            MyExtLookup.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' After confirmation, deletes the log row whose pkey equals CurrentRecord. It then refreshes
    ''' the grid and the scoreboard totals and clears the editor.
    ''' </summary>
    Private Sub DeleteLogRecord()
        Dim s1 As String
        Dim result As DialogResult
        s1 = "Are you sure you wnat to delete this record?"
        result = MessageBox.Show(Me, s1, "Delete Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            s1 = "delete from log where pkey=" & CurrentRecord.ToString
            dm.ExecuteNonQuery(s1)
            RefreshData()
            Scoreboard.Refreshme()
            ClearEditor()
        End If
    End Sub
End Class
