' Runs a contest logging window over one SQLite table whose name is put in tablename before the
' form is shown. Activation loads the station details, the mode and QTH lists and the log grid
' once. The entry fields are then filled by callsign or TenTen lookups that chain through
' Ct_callsign_Leave, CheckLookup and the QTH and county handlers, which also fill the grid square
' and bearing. Logging validates the fields, inserts a row with its points and reloads the grid,
' and each reload recomputes the score shown in the labels. Edits and deletes made in the grid go
' back through the data adapter built in Refreshlog.
Imports System.Text.RegularExpressions
Imports Win1010V4.MyApplication
Imports Win1010V4.MyApplication.MaidenheadLocator

Public Class Contest
    ''' <summary>
    ''' Guards Contest_Activated so its setup runs only on the first activation of this form
    ''' instance, not each time the window regains focus.
    ''' </summary>
    Dim isactive As Boolean = False
    ''' <summary>
    ''' Must be set before the form is first activated; its text decides the season features
    ''' ("Open", "Sprint", "Digital") and, minus "Q95_", the window title.
    ''' </summary>
    Public tablename As String = ""
    Dim cnn As SQLite.SQLiteConnection
    Dim da As SQLite.SQLiteDataAdapter
    Dim dt As DataTable
    Dim ds As DataSet
    Dim cmd As SQLite.SQLiteCommand
    Dim SelectedRow As Integer = 0
    ''' <summary>
    ''' Tri-state record of the Pworked window at load: -1 not created, 0 hidden, 1 was visible and
    ''' was hidden by this form; only 1 makes FormClosing show it again.
    ''' </summary>
    Dim pworkstatus As Integer = -1
    ''' <summary>
    ''' Same -1/0/1 record for the Scoreboard window.
    ''' </summary>
    Dim scorestatus As Integer = -1
    Dim fctw As Integer

    Dim fctxwo As Integer

    Dim ftotalpoints As Integer

    Dim fctxepc As Integer

    Dim fctx070 As Integer
    Dim fshowepc As Boolean
    Dim fcurrentmode As String = "SSB"
    Dim fopenseason As Boolean
    Dim foffline As Boolean

    ''' <summary>
    ''' Score properties each store the count and write it straight to its label, so setting one is
    ''' enough to update the display.
    ''' </summary>
    Public Property CTXW As Integer
        Get
            Return fctw
        End Get

        Set(value As Integer)
            fctw = value
            lblCTXw.Text = fctw.ToString
        End Set
    End Property

    Public Property CTXWO As Integer
        Get
            Return fctxwo
        End Get
        Set(value As Integer)
            fctxwo = value
            lblCTXwo.Text = fctxwo.ToString
        End Set
    End Property

    Public Property TotalPoints As Integer
        Get
            Return ftotalpoints
        End Get
        Set(value As Integer)
            ftotalpoints = value
            lblpoints.Text = ftotalpoints.ToString
        End Set
    End Property

    Public Property CTXEPC As Integer
        Get
            Return fctxepc
        End Get
        Set(value As Integer)
            fctxepc = value
            lblCTXepc.Text = fctxepc.ToString
        End Set
    End Property

    Public Property CTX070 As Integer
        Get
            Return fctx070
        End Get
        Set(value As Integer)
            fctx070 = value
            lblctxp070.Text = fctx070.ToString
        End Set
    End Property

    ''' <summary>
    ''' The EPC and P070 entry fields follow this flag alone, but their score labels also need
    ''' IsOpenSeason; IsOpenSeason must therefore be set before this property, as Contest_Activated
    ''' does.
    ''' </summary>
    Public Property ShowEPC070 As Boolean
        Get
            Return fshowepc
        End Get
        Set(value As Boolean)
            fshowepc = value
            lblEPC.Visible = fshowepc
            lblP070.Visible = fshowepc
            ct_epc.Visible = fshowepc
            ct_p070.Visible = fshowepc
            lblCTXepc.Visible = fshowepc And IsOpenSeason
            lblctxp070.Visible = fshowepc And IsOpenSeason
            label15.Visible = fshowepc And IsOpenSeason
            label17.Visible = fshowepc And IsOpenSeason
        End Set
    End Property

    ''' <summary>
    ''' The getter re-reads the ini value each time, using the last known mode as the default, so a
    ''' mode saved by an earlier session wins over the "SSB" start value.
    ''' </summary>
    Public Property CurrentMode As String
        Get
            fcurrentmode = ini.GetString("Contest", "CurrentMode", fcurrentmode)
            Return fcurrentmode
        End Get
        Set(value As String)
            fcurrentmode = value
            ct_mode.SelectedItem = fcurrentmode
            ini.WriteString("Contest", "CurrentMode", fcurrentmode)
            ini.Flush()
        End Set
    End Property

    Public Property IsOpenSeason As Boolean
        Get
            Return fopenseason
        End Get
        Set(value As Boolean)
            fopenseason = value
        End Set
    End Property

    ''' <summary>
    ''' Date and time fields are editable only while offline; when online, Timer1 keeps overwriting
    ''' them with the current UTC time.
    ''' </summary>
    Public Property OffLineLogging() As Boolean
        Get
            Return foffline
        End Get
        Set(ByVal value As Boolean)
            foffline = value
            ct_date.Enabled = foffline
            ct_time.Enabled = foffline
            lbl_ctxdate.Enabled = foffline
            lbl_ctxTime.Enabled = foffline
            mnuOffLine.Checked = foffline
        End Set
    End Property

    ''' <summary>
    ''' Doubles each single quote so a value such as O'Neil can sit inside a quoted SQL literal;
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Restores the saved window bounds, hides the main form and remembers which helper windows
    ''' were visible so FormClosing can put them back.
    ''' </summary>
    Private Sub Contest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = appIcon
        Me.Top = ini.GetInteger("ContestForm", "Top", Me.Top)
        Me.Left = ini.GetInteger("ContestForm", "Left", Me.Left)
        Me.Height = ini.GetInteger("ContestForm", "Height", Me.Height)
        Me.Width = ini.GetInteger("ContestForm", "Width", Me.Width)
        ContestMode = True
        MainForm.Visible = False
        If Pworked IsNot Nothing Then
            If Pworked.Visible Then
                Pworked.Visible = False
                pworkstatus = 1
            Else
                pworkstatus = 0
            End If
        Else
            pworkstatus = -1
        End If

        If Scoreboard IsNot Nothing Then
            If Scoreboard.Visible Then
                Scoreboard.Visible = False
                scorestatus = 1
            Else
                scorestatus = 0
            End If

        Else
            scorestatus = -1
        End If

        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Order matters here: IsOpenSeason before ShowEPC070, and the mode list before its selection,
    ''' since each step reads what the one before set.
    ''' </summary>
    Private Sub Contest_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If isactive Then Return
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
        lblMyCall.Text = ini.GetString("Personal", "Callsign", "")
        lblMy1010.Text = ini.GetString("Personal", "TenTen", "")
        lblMyEPC.Text = ini.GetString("Personal", "EPC", "")
        lblMy070.Text = ini.GetString("Personal", "P070", "")
        lblMyVP.Text = ini.GetString("Personal", "VP", "")
        IsOpenSeason = tablename.Contains("Open")
        ShowEPC070 = tablename.Contains("Open") Or tablename.Contains("Sprint") Or tablename.Contains("Digital")
        PopulateModes()
        ct_mode.SelectedItem = CurrentMode
        ' Checking the US button raises Ct_rbus_Click, which already fills the QTH list;
        ' PopulateQTH runs again next to cover the case where the button was already checked and
        ' no event fired.
        ct_rbus.Checked = True
        PopulateQTH()
        Refreshlog()
        ' Each new session starts in online mode whatever the menu showed before.
        OffLineLogging = False
        Me.Text = "Contest = " + tablename.Replace("Q95_", "")
        isactive = True
    End Sub

    ''' <summary>
    ''' Reloads the whole contest table into the grid, newest entry first, rebuilds the adapter
    ''' commands used by grid edits and deletes, and then recalculates the score.
    ''' </summary>
    Private Sub Refreshlog()
        Try
            Dim selectstr As String
            ' Empty vp values are turned into 0 before loading, so the grid shows them as numbers.
            selectstr = "update " + tablename + " set vp=0 where vp=''"
            dm.ExecuteNonQuery(selectstr)
            selectstr = "select * from " + tablename + " order by Date_Time desc"
            If cnn Is Nothing Then
                cnn = New SQLite.SQLiteConnection("Data Source=" + DatabaseName)
            End If
            cnn.Open()
            cmd = New SQLite.SQLiteCommand(selectstr, cn)
            da = New SQLite.SQLiteDataAdapter(cmd)
            dt = New DataTable
            ds = New DataSet

            da.SelectCommand = New SQLite.SQLiteCommand(selectstr, cn)
            ' The command builder derives update, delete and insert statements from the select,
            ' which is what lets da.Update write grid edits back to the table.
            da.UpdateCommand = New SQLite.SQLiteCommandBuilder(da).GetUpdateCommand
            da.DeleteCommand = New SQLite.SQLiteCommandBuilder(da).GetDeleteCommand
            da.InsertCommand = New SQLite.SQLiteCommandBuilder(da).GetInsertCommand
            da.Fill(ds, "mylog")
            bs1.DataSource = ds.Tables("mylog")
            bn1.BindingSource = bs1
            dgv.DataSource = bs1
            dgv.Columns("Date_Time").DefaultCellStyle.Format = DateFormat(AppSettings.FormatIndex) & TimeFormat
            dgv.Columns("pkey").Visible = False
            dgv.Columns("DXCC").Visible = False
            ' EPC and P070 columns appear only for Open tables, the same test that sets
            ' IsOpenSeason.
            dgv.Columns("EPC").Visible = tablename.Contains("Open")
            dgv.Columns("P070").Visible = tablename.Contains("Open")
            dgv.AutoResizeColumns()
            cnn.Close()
            Computescore()

        Catch ex As Exception
            If cnn IsNot Nothing Then cnn.Close()
            MessageBox.Show(Me, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts contacts with and without a TenTen number, plus EPC and P070 contacts in an Open
    ''' season, and sets the total. Example: 10 with TenTen, 5 without, 3 EPC and 2 P070 give
    ''' 10*2+5+3+2 = 30 points.
    ''' </summary>
    Private Sub Computescore()
        Dim sqlstr As String
        Dim result As String

        sqlstr = "select count(TenTen) from '" + tablename + "' where TenTen > 0"

        result = dm.ExecuteScalar(sqlstr)
        ' An empty result leaves the earlier count in place rather than setting it to zero.
        If result <> "" Then
            CTXW = Convert.ToInt32(result)
        End If

        sqlstr = "select count(TenTen) from '" + tablename + "' where TenTen = 0"

        result = dm.ExecuteScalar(sqlstr)
        If result <> "" Then
            CTXWO = Convert.ToInt32(result)
        End If

        If IsOpenSeason Then
            sqlstr = "select count(epc) from '" + tablename + "' where epc > 0"

            result = dm.ExecuteScalar(sqlstr)
            If result <> "" Then
                CTXEPC = Convert.ToInt32(result)
            End If

            sqlstr = "select count(p070) from '" + tablename + "' where p070 > 0"

            result = dm.ExecuteScalar(sqlstr)
            If result <> "" Then
                CTX070 = Convert.ToInt32(result)
            End If

        Else
            CTXEPC = 0
            CTX070 = 0
        End If

        TotalPoints = CTXW * 2 + CTXWO + CTXEPC + CTX070
    End Sub

    Private Sub PopulateModes()
        Dim sqlStr As String = "select name from modes order by name"
        Dim dt As DataTable

        ' The list is rebuilt from the modes table each time, so a mode missing from that table
        ' cannot be selected here.
        ct_mode.Items.Clear()

        dt = dm.GetDataTable(sqlStr, "modes")

        For Each row As DataRow In dt.Rows
            ct_mode.Items.Add(row(0))
        Next
    End Sub

    Private Sub Ct_mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ct_mode.SelectedIndexChanged
        ' A cleared selection (Nothing) leaves the stored mode unchanged.
        If ct_mode.SelectedItem IsNot Nothing Then CurrentMode = ct_mode.SelectedItem
    End Sub

    ''' <summary>
    ''' The US button lists state ids; otherwise country names are listed. Callers that switch the
    ''' button must select a QTH only after this has run, since it clears the list.
    ''' </summary>
    Private Sub PopulateQTH()
        Dim selectedState As String
        Dim dt As DataTable

        If ct_rbus.Checked Then
            selectedState = "select id from state order by id"
        Else
            selectedState = "select name from country order by name"
        End If

        ct_qth.Items.Clear()
        dt = dm.GetDataTable(selectedState, "QTH")

        For Each row As DataRow In dt.Rows
            ct_qth.Items.Add(row(0))
        Next

    End Sub

    ''' <summary>
    ''' Undoes Contest_Load: leaves contest mode, shows the main form, reshows only the helper
    ''' windows that were visible on entry, and saves the window bounds for next time.
    ''' </summary>
    Private Sub Contest_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ContestMode = False
        MainForm.Visible = True
        If Pworked IsNot Nothing Then Pworked.Visible = (pworkstatus = 1)
        If Scoreboard IsNot Nothing Then Scoreboard.Visible = (scorestatus = 1)
        cn.Close()
        ini.WriteInteger("ContestForm", "Top", Me.Top)
        ini.WriteInteger("ContestForm", "Left", Me.Left)
        ini.WriteInteger("ContestForm", "Height", Me.Height)
        ini.WriteInteger("ContestForm", "Width", Me.Width)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click, ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub OfflineLoggingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuOffLine.Click
        OffLineLogging = Not OffLineLogging
    End Sub

    ''' <summary>
    ''' Escape clears the entry fields but is still handed on to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Clear()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    ''' <summary>
    ''' Resets every entry field and the bearing and distance labels, then puts the cursor back in
    ''' the callsign box for the next contact.
    ''' </summary>
    Private Sub Clear()
        ct_callsign.Text = ""
        ct_tenten.Text = ""
        ct_name.Text = ""
        ct_qth.SelectedIndex = -1
        ct_county.Text = ""
        ct_epc.Text = ""
        ct_p070.Text = ""
        ct_vp.Text = ""
        ct_grid.Text = ""
        lblDist.Text = ""
        lblBR.Text = ""
        ct_callsign.Focus()

    End Sub


    ''' <summary>
    ''' Clock labels always show UTC. While online the entry date and time follow the clock too,
    ''' with time as HHmm, the format AddRecord expects when offline.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lblDate.Text = Now.ToUniversalTime.ToString("yyyy-MM-dd")
        lblTime.Text = Now.ToUniversalTime.ToLongTimeString + " UTC"
        If Not OffLineLogging Then
            ct_time.Text = Now.ToUniversalTime.ToString("HHmm")
            ct_date.Text = Now.ToUniversalTime.ToString(DateFormat(AppSettings.FormatIndex))
        End If
    End Sub

    ''' <summary>
    ''' Empty fields pass. Only a bad TenTen value shows a message; bad EPC or P070 values in an
    ''' Open season just make the result False, and outside an Open season they are not checked.
    ''' </summary>
    Private Function Validate() As Boolean
        Dim valid As Boolean = True
        If ct_tenten.Text <> "" Then
            If Not IsNumeric(ct_tenten.Text) Then
                MessageBox.Show("TenTen number is not a valid numerical value")
                valid = False
            End If
        End If

        If IsOpenSeason Then
            If ct_epc.Text <> "" Then
                If Not IsNumeric(ct_epc.Text) Then
                    valid = False
                End If
            End If
            If ct_p070.Text <> "" Then
                If Not IsNumeric(ct_p070.Text) Then
                    valid = False
                End If
            End If
        End If

        Return valid

    End Function

    ''' <summary>
    ''' Shows bearing and distance from HomePos to the centre of the grid; an empty grid leaves both
    ''' labels as they were. UOM 0, 1 and 2 pick KM, NM and SM, and any other value leaves the unit
    ''' blank.
    ''' </summary>
    Private Sub UpdateBearingDistance(grid As String)
        Dim location As LatLong
        Dim distance As Double
        Dim bearing As Double
        Dim units As String = ""
        If grid <> "" Then
            Select Case AppSettings.UOM
                Case 0 ' Km
                    units = " KM"

                Case 1 'NM
                    units = " NM"

                Case 2
                    units = " SM"

            End Select

            location = MaidenheadLocator.LocatorToLatLong(grid)
            bearing = (MaidenheadLocator.Azimuth(HomePos, location))
            distance = (MaidenheadLocator.Distance(HomePos, location))
            lblBR.Text = bearing.ToString("0.0") + "° True"
            lblDist.Text = distance.ToString("0.0") + " " + units
        End If
    End Sub

    ''' <summary>
    ''' A duplicate is the same callsign worked in the same mode in this contest table, so the same
    ''' station on another mode is allowed.
    ''' </summary>
    Private Function DupeCheck(callsign As String) As Boolean
        Dim result As String
        Dim sqlstring As String
        Dim isdupe As Boolean

        sqlstring = "select callsign from " + tablename + " where callsign='" + SqlText(callsign) + "' and mode = '" + SqlText(CurrentMode) + "'"
        result = dm.ExecuteScalar(sqlstring)

        If result <> "" Then
            isdupe = True
        End If

        Return isdupe
    End Function

    Private Sub BtnExternal_Click(sender As Object, e As EventArgs) Handles btnExternal.Click
        CheckExternal()
    End Sub

    Private Sub CheckExternal()
        ' Only shows the external lookup window; CheckLookup uses it only while it is visible.
        If Not MyExtLookup.Visible Then MyExtLookup.Visible = True
    End Sub

    Private Sub ExternalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExternalToolStripMenuItem.Click
        CheckExternal()
    End Sub


    ''' <summary>
    ''' Builds a row from the entry fields and inserts it. Points are 1 for the contact, plus 1 for
    ''' a TenTen number, plus 1 each for EPC and P070 in an Open season; e.g. TenTen and EPC filled
    ''' in an Open season give 1+1+1+0 = 3.
    ''' </summary>
    Sub AddRecord()

        Dim newrecord As New Tq95db
        Dim sqlstr As String
        Dim multi As Integer = 1
        Dim ten As Integer
        If ct_tenten.Text <> "" Then ten = 1
        Dim epc, p070 As Integer
        If IsOpenSeason Then
            If ct_epc.Text <> "" Then epc = 1
            If ct_p070.Text <> "" Then p070 = 1
        End If
        newrecord.points = multi + ten + epc + p070

        If ct_tenten.Text <> "" Then
            newrecord.tenten = ct_tenten.Text

        End If
        If ct_vp.Text <> "" Then newrecord.vp = ct_vp.Text
        newrecord.callsign = ct_callsign.Text
        newrecord.name = ct_name.Text
        ' With the US button checked the QTH is a state and the country is fixed to "United
        ' States"; otherwise the QTH is the country and no state is set.
        If ct_rbus.Checked Then
            newrecord.country = "United States"
            newrecord.state = ct_qth.SelectedItem
        Else
            newrecord.country = ct_qth.SelectedItem
        End If
        If Not OffLineLogging Then
            newrecord.date_time = Now.ToUniversalTime.ToString("yyyy-MM-dd HH:mm")

        Else

            ' Offline entries join the typed date with the HHmm time made into HH:mm, so "1432"
            ' becomes "14:32"; a time shorter than two characters makes Insert throw.
            newrecord.date_time = Convert.ToDateTime(ct_date.Text + " " + ct_time.Text.Insert(2, ":"))

        End If

        newrecord.mode = ct_mode.SelectedItem

        ' County is stored only for US contacts, matching the county box being enabled only with
        ' the US button.
        If newrecord.country = "United States" Then
            newrecord.county = ct_county.SelectedItem
        End If
        newrecord.grid = ct_grid.Text
        If IsOpenSeason Then
            If ct_epc.Text <> "" Then newrecord.epc = ct_epc.Text
            If ct_p070.Text <> "" Then newrecord.p070 = ct_p070.Text
        End If
        newrecord.dxcc = GetDXCC(newrecord.country)

        ' The table name cannot be a parameter, so it goes in through the %%% marker while all
        ' field values are bound through the $ parameters.
        sqlstr = "insert into %%% (Date_Time,Callsign,Name,Country,State,County,Grid,DXCC,TenTen,P070,EPC,Mode,Points,VP) " +
                    "Values($Date_Time,$Callsign,$Name,$Country,$State,$County,$Grid,$DXCC,$TenTen,$P070,$EPC,$Mode,$Points,$VP)"
        sqlstr = sqlstr.Replace("%%%", tablename)
        dm.InsertContestRecord(sqlstr, newrecord)
        ' The reload also recomputes the score, and Clear readies the form for the next contact.
        Refreshlog()
        Clear()

    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click, ClearToolStripMenuItem.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the callsign box and when Lookup1010 fills it. A callsign needs at
    ''' least one digit ("W1AW" passes, "ABCD" fails); a duplicate clears the whole entry, and
    ''' anything else goes on to the lookups.
    ''' </summary>
    Private Sub Ct_callsign_Leave(sender As Object, e As EventArgs) Handles ct_callsign.Leave
        If ct_callsign.Text <> "" Then
            Dim match As Match = Regex.Match(ct_callsign.Text, "\d+")
            If Not match.Success Then
                MessageBox.Show(Me, "The callsign entered does not appear to be a valid callsign")
                ct_callsign.Focus()
                Return
            End If
            If DupeCheck(ct_callsign.Text) Then
                MessageBox.Show(Me, "!!! The callsign entered is a duplicate !!!")
                Clear()
                ct_callsign.Focus()
            Else
                CheckLookup()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverse lookup from a TenTen number: a non-numeric value is ignored; a match fills the
    ''' callsign and runs the same checks as typing it by hand.
    ''' </summary>
    Private Sub Lookup1010(tenten As String)
        Dim result As String
        If Not IsNumeric(tenten) Then Return
        result = dm.ExecuteScalar("select callsign from members where ten=" + tenten)
        If result <> "" Then
            ct_callsign.Text = result
            Ct_callsign_Leave(Me, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Fills name, TenTen, QTH and related fields for the typed callsign. A call containing "/" is
    ''' split first, and only its base call is used for the lookups.
    ''' </summary>
    Private Sub CheckLookup()
        Dim sqlstring As String
        Dim dt As DataTable
        Dim QTH As String
        Dim state As String = ""
        Dim tcountry As String
        Dim objtenten As String
        Dim prefix As String = ""
        Dim sufix As String = ""
        Dim workingstring As String
        Dim dr As DataRow
        workingstring = ct_callsign.Text
        If workingstring.Contains("/") Then
            Dim ret As TParsecall = ParseCallsign(ct_callsign.Text)
            workingstring = ret.callsign
            sufix = ret.sufix
            prefix = ret.prefix

        End If

        ' The DB95 table is read first when enabled. A two-character QTH is taken as a US state,
        ' anything longer as a country, and an empty QTH leaves the location alone.
        If AppSettings.CheckDB95 Then
            sqlstring = "Select * from DB95 where callsign='" + SqlText(workingstring) + "'"
            dt = dm.GetDataTable(sqlstring, "result")
            If dt.Rows.Count > 0 Then
                dr = dt.Rows(0)
                ct_tenten.Text = dr("TENTEN").ToString
                ct_name.Text = dr("NAME").ToString
                QTH = dr("QTH").ToString
                If QTH.Length = 2 Then
                    ' The radio button is set before the QTH because switching it rebuilds the QTH
                    ' list and would wipe an earlier selection; the same order is kept throughout
                    ' this method.
                    If Not ct_rbus.Checked Then
                        ct_rbus.Checked = True
                    End If
                    ct_qth.SelectedItem = QTH
                Else
                    If QTH <> "" Then
                        If Not ct_rbdx.Checked Then
                            ct_rbdx.Checked = True
                        End If
                        ct_qth.SelectedItem = QTH
                    End If
                End If

            End If

        End If

        ' The external lookup counts only while its window is visible and enabled in the settings;
        ' when it returns a name it overrides what DB95 filled.
        Dim useExternal As Boolean = MyExtLookup.Visible And AppSettings.CheckExternal
        If useExternal Or AppSettings.CheckMembers Then
            If useExternal Then MyExtLookup.Getcall(workingstring)
            If useExternal AndAlso (rc.FirstName <> "" Or rc.entityname <> "" Or rc.LastName <> "") Then
                ct_tenten.Text = rc.tenten
                ' Name falls back from first name to entity name to last name.
                If rc.FirstName <> "" Then
                    ct_name.Text = rc.FirstName
                Else
                    If rc.entityname <> "" Then
                        ct_name.Text = rc.entityname
                    Else
                        ct_name.Text = rc.LastName
                    End If
                End If
                ' A portable call takes its location from the rc fields only when it has neither
                ' prefix nor suffix; with a prefix the country comes from that prefix, and a US
                ' prefix leaves state and county for the user to choose.
                If sufix = "" And prefix = "" Then
                    If rc.country = "United States" Then
                        If Not ct_rbus.Checked Then
                            ct_rbus.Checked = True
                        End If
                        ct_qth.Text = rc.state
                        ct_county.SelectedItem = rc.county
                    Else
                        If Not ct_rbdx.Checked Then
                            ct_rbdx.Checked = True
                        End If
                        ct_qth.SelectedItem = rc.country
                    End If
                Else
                    If prefix <> "" Then
                        tcountry = LocateCountry(prefix)
                        If tcountry = "United States" Then
                            If Not ct_rbus.Checked Then
                                ct_rbus.Checked = True
                            End If
                            ct_qth.SelectedIndex = -1
                            ct_county.SelectedIndex = -1
                        Else
                            If Not ct_rbdx.Checked Then
                                ct_rbdx.Checked = True
                            End If
                            ct_qth.SelectedItem = tcountry
                            ct_grid.Text = FindGrid(tcountry, True)
                        End If
                    End If
                End If
                ct_vp.Text = rc.vp
                If IsOpenSeason Then
                    ct_epc.Text = rc.epc
                    ct_p070.Text = rc.p070
                End If
            Else
                ' The members table is used when the external lookup gave no name. Rows with
                ' status 2 are skipped, and the highest TenTen number comes first.
                If AppSettings.CheckMembers Then
                    sqlstring = "select * from members where callsign='" + SqlText(workingstring) + "' and status <> 2 order by ten desc"
                    dt = dm.GetDataTable(sqlstring, "member")
                    If dt.Rows.Count > 0 Then
                        objtenten = dt.Rows(0)("ten").ToString
                        ct_tenten.Text = objtenten
                        ct_name.Text = dt.Rows(0)("name").ToString
                        ' A call with a suffix keeps no location from this branch; otherwise the
                        ' country comes from the prefix if there is one, else from the call
                        ' itself.
                        If sufix = "" Then
                            If prefix = "" Then
                                tcountry = LocateCountry(workingstring)
                            Else
                                tcountry = LocateCountry(prefix)
                            End If
                            state = dt.Rows(0)("State").ToString
                            If tcountry = "United States" Then
                                If Not ct_rbus.Checked Then
                                    ct_rbus.Checked = True
                                End If
                                ct_qth.SelectedItem = state
                            ElseIf tcountry <> "" Then
                                If Not ct_rbdx.Checked Then
                                    ct_rbdx.Checked = True
                                End If
                                ct_qth.SelectedItem = tcountry
                            Else
                                ' With no country found but a state on the member row, the contact
                                ' is treated as US and the state is typed in.
                                If tcountry = "" And state <> "" Then
                                    If Not ct_rbus.Checked Then
                                        ct_rbus.Checked = True
                                    End If
                                    ct_qth.Text = state
                                Else
                                    If prefix <> "" Then
                                        tcountry = LocateCountry(prefix)
                                    Else
                                        tcountry = LocateCountry(workingstring)
                                    End If
                                    If tcountry <> "" And tcountry <> "United States" Then
                                        If Not Me.ct_rbdx.Checked Then
                                            Me.ct_rbdx.Checked = True
                                        End If
                                        Me.ct_qth.SelectedItem = tcountry
                                    End If

                                End If
                            End If
                        End If
                    Else
                        ' No member row: the country is guessed from the prefix or the call. In
                        ' the US case the state is still empty, so no QTH gets selected.
                        If prefix <> "" Then
                            tcountry = LocateCountry(prefix)
                        Else
                            tcountry = LocateCountry(workingstring)
                        End If

                        If tcountry = "United States" Then
                            If Not ct_rbus.Checked Then
                                ct_rbus.Checked = True

                            End If
                            ct_qth.SelectedItem = state
                        Else
                            If Not ct_rbdx.Checked Then
                                ct_rbdx.Checked = True
                            End If
                            ct_qth.SelectedItem = tcountry
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also runs when the selection is cleared, hence the fallback to "" for a Nothing item. For
    ''' the US the county list is reloaded as well, then the grid from the state or country drives
    ''' the bearing and distance.
    ''' </summary>
    Private Sub Ct_qth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ct_qth.SelectedIndexChanged
        Dim state As String

        If ct_rbus.Checked Then
            PopulateCounty(ct_qth.SelectedItem)
            state = QTH2Grid(If(ct_qth.SelectedItem, ""), True)
        Else
            state = QTH2Grid(If(ct_qth.SelectedItem, ""), False)
        End If

        ct_grid.Text = state
        UpdateBearingDistance(state)
    End Sub

    ''' <summary>
    ''' State names are matched in upper case; an empty state leaves the county list as it was.
    ''' </summary>
    Private Sub PopulateCounty(state As String)
        Dim selectedState As String
        Dim dt As DataTable

        If state <> "" Then
            selectedState = "select name from county where state='" + SqlText(state.ToUpper) + "'"
            ct_county.Items.Clear()
            dt = dm.GetDataTable(selectedState, "County")

            For Each row As DataRow In dt.Rows
                ct_county.Items.Add(row(0))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so one switch runs it twice, once for each button. It always
    ''' rebuilds the QTH list and clears its selection, and leaving US also empties the county box.
    ''' </summary>
    Private Sub Ct_rbus_Click(sender As Object, e As EventArgs) Handles ct_rbus.CheckedChanged, ct_rbdx.CheckedChanged
        ct_county.Enabled = ct_rbus.Checked
        lblCounty.Enabled = ct_rbus.Checked
        PopulateQTH()
        ct_qth.SelectedIndex = -1
        ct_qth.Text = ""
        If ct_rbdx.Checked Then
            ct_county.Text = ""
            ct_county.SelectedIndex = -1
            ct_county.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the state-level grid with one made from the county's stored coordinates. A zero
    ''' latitude or longitude is taken as unknown, and the grid is then left unchanged.
    ''' </summary>
    Private Sub Ct_county_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ct_county.SelectedIndexChanged
        Dim sqlstr As String
        Dim state As String = ct_qth.SelectedItem
        Dim County As String = ct_county.SelectedItem
        Dim location As New LatLong
        Dim grid As String
        Dim dt As DataTable
        sqlstr = "select latitude,longitude from county where state='" + SqlText(state) + "' and name='" + SqlText(County) + "'"
        dt = dm.GetDataTable(sqlstr, "geo")
        If dt.Rows.Count > 0 Then
            location.Lat = dt.Rows(0)("latitude")
            location.Long = dt.Rows(0)("longitude")

            If location.Lat <> 0 And location.Long <> 0 Then
                grid = MaidenheadLocator.LatLongToLocator(location)
                ct_grid.Text = grid
                UpdateBearingDistance(grid)
            End If
        End If
    End Sub

    Private Sub BtnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If Validate() Then
            AddRecord()
        End If
    End Sub


    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.Click
        If Validate() Then
            AddRecord()
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking a row makes it current in the binding source, so navigator and menu actions
    ''' apply to that row.
    ''' </summary>
    Private Sub Dgv_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        If e.Button = MouseButtons.Right Then
            SelectedRow = e.RowIndex
            bn1.BindingSource.Position = e.RowIndex
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs)
        If MessageBox.Show("Are you sure you want to delete the current record? ", "Confirm Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            bs1.RemoveCurrent()
            da.Update(dt)
            Computescore()
        End If
    End Sub


    Private Sub dgv_CellMouseDown_1(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv.CellMouseDown
        If e.Button = MouseButtons.Right Then
            SelectedRow = e.RowIndex
            bn1.BindingSource.Position = e.RowIndex
        End If
    End Sub

    Private Sub Dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellEndEdit
    End Sub

    ''' <summary>
    ''' Any change to the current row is committed and written back through the adapter, then the
    ''' grid is reloaded, which also rescores the log.
    ''' </summary>
    Private Sub bs1_CurrentItemChanged(sender As Object, e As EventArgs) Handles bs1.CurrentItemChanged
        bs1.EndEdit()
        If ds.HasChanges Then
            da.Update(ds, "mylog")
            Refreshlog()
        End If

    End Sub

    ''' <summary>
    ''' Removes the current row and reloads the grid and score from the table.
    ''' </summary>
    Private Sub ToolStripButtonDelete_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDelete.Click
        bs1.RemoveCurrent()
        Refreshlog()
    End Sub

    ''' <summary>
    ''' The TenTen reverse lookup runs only when no callsign has been typed, so a callsign already
    ''' entered is never overwritten.
    ''' </summary>
    Private Sub ct_tenten_Leave(sender As Object, e As EventArgs) Handles ct_tenten.Leave
        If ct_callsign.Text = "" Then
            Lookup1010(ct_tenten.Text)
        End If
    End Sub

End Class
