' Sets up and tears down the main logging window. On load it creates the data folders and seeds
' the database and award spreadsheets from the application folder. It then restores window
' geometry and grid column names and widths from the ini file, and loads the log table into the
' grid. RefreshData rebuilds the SQLite adapter, its generated commands and the grid binding each
' time it runs, so settings changes take effect by calling it again. The edit-mode, offline and
' radio properties enable or disable the date, time and button controls. CheckStatus colours
' fields and sets award flags on the current record to "N" when a 10-10 number, VP, state, county,
' country or prefix has not been logged before.
Imports System.Data.SQLite
Imports System.IO
Imports System.ComponentModel
Imports ClosedXML.Excel

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to Nothing when the form closes.
    ''' </summary>
    Public WithEvents radio As RadioControl
    ''' <summary>
    ''' PopulateQTH does nothing while this is False, so the state/country list stays as it was.
    ''' </summary>
    Dim isactive As Boolean = False
    ''' <summary>
    ''' Column widths indexed by position in the grid; the constructor fills 36 defaults, Load
    ''' replaces them with the ini values, and RefreshData applies entry j to grid column j.
    ''' </summary>
    Dim colw As New List(Of Integer)
    ''' <summary>
    ''' Column names whose comma-joined form becomes LogColNames, the select list in RefreshData, so
    ''' their order sets the order of the grid's columns.
    ''' </summary>
    Dim coln As New List(Of String)
    ''' <summary>
    ''' Default column list of 36 names, paired by position with the 36 widths in the constructor,
    ''' so pkey gets 94 and Date_Time gets 166.
    ''' </summary>
    Dim _coln() As String = {"pkey", "Date_Time", "Callsign", "Name", "Country", "State", "City",
        "County", "Grid", "Band", "Mode", "RSTR", "RSTS", "TenTen", "VP", "EPC", "P070", "DXCC", "PXBAR",
        "SPARE", "NEWCO", "NEWCTY", "BAR", "QSL", "EQSL", "LOTW", "COBAR", "VPBAR", "MBAR", "CW", "MOBILE",
        "DXBAR", "DIGBAR", "QSONOTE", "QRZ", "PFX"}

#Region "Variables"
    ''' <summary>
    ''' Backing field for OffLineLogging.
    ''' </summary>
    Dim fOffLieLogging As Boolean = False
    ''' <summary>
    ''' Set True only when Load has to create the public folder.
    ''' </summary>
    Dim FirstRun As Boolean = False
    ''' <summary>
    ''' In offline logging the user types the QSO date and time instead of taking the clock's, so
    ''' the setter unlocks those fields; outside edit mode the timer also stops overwriting them.
    ''' </summary>
    Public Property OffLineLogging As Boolean
        Get
            Return fOffLieLogging
        End Get
        Set(value As Boolean)
            fOffLieLogging = value
            mnuOffLine.Checked = value
            lblOffLine.Visible = value
            ' Edit mode controls these fields itself, so offline logging leaves them alone while a
            ' record is being edited.
            If Not EditMode Then
                log_date.Enabled = value
                log_time.Enabled = value
                lblDate.Enabled = value
                lblTime.Enabled = value
            End If
        End Set
    End Property
    Dim fradioenabled As Boolean = False
    ''' <summary>
    ''' Plain pass-through to fCurrentRecord with no side effects.
    ''' </summary>
    Public Property CurrentRecord As Integer
        Get
            Return fCurrentRecord
        End Get
        Set(value As Integer)
            fCurrentRecord = value
        End Set
    End Property
    ''' <summary>
    ''' Switching mode also ends offline logging. Entering edit mode enables date and time, and the
    ''' OffLineLogging setter then skips them. Leaving edit mode disables them, and the
    ''' OffLineLogging setter disables them again.
    ''' </summary>
    Public Property EditMode As Boolean
        Get
            Return fEditMode
        End Get
        Set(value As Boolean)
            fEditMode = value
            log_date.Enabled = value
            log_time.Enabled = value
            If value Then
                SteditMode.Text = "Edit Mode"
            Else
                SteditMode.Text = "Insert Mode"
                ' Returning to insert mode empties the editor and re-enables the add, delete and
                ' update buttons; entering edit mode does not touch those buttons here.
                ClearEditor()
                log_btnadd.Enabled = Not value
                mnuAdd.Enabled = Not value
                log_btnDelete.Enabled = Not value
                mnuDelete.Enabled = Not value
                log_btnupdate.Enabled = Not value
            End If
            ' Runs last, so its date/time handling sees the new EditMode value.
            OffLineLogging = False
        End Set
    End Property

    ''' <summary>
    ''' Any change re-evaluates whether the spot button may be used.
    ''' </summary>
    Public Property RadioEnabled As Boolean
        Get
            Return fradioenabled
        End Get
        Set(value As Boolean)
            fradioenabled = value
            EnableClusterButton()
        End Set
    End Property
    Private Sub EnableClusterButton()
        ' Needs all four at once: radio enabled, a cluster window object, a callsign typed, and
        ' insert mode.
        btnDXSpot.Enabled = RadioEnabled And cluster IsNot Nothing And log_callsign.Text <> "" And EditMode = False
    End Sub
#End Region

#Region "Setup And Shutdown"

    ''' <summary>
    ''' Builds the designer controls, then loads the default column layout that Load may later
    ''' replace from the ini file.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        ' The 36 widths line up one-to-one with _coln; PFX, the last name, gets 100.
        colw.AddRange({94, 166, 94, 94, 139, 94, 164, 79, 116, 136, 90, 94, 94, 94, 94, 55, 59, 62, 70, 36, 33, 43,
                      49, 58, 55, 29, 24, 58, 29, 200, 30, 30, 30, 30, 30, 100})
        coln.AddRange(_coln)
    End Sub

    ''' <summary>
    ''' Keeps the status bar clock in UTC and, in live insert mode, stamps the editor with the
    ''' current UTC date and time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) _
        Handles Timer1.Tick
        '======================================================
        'Update date and time display to status bar
        '======================================================
        stDate.Text = Date.Now.ToUniversalTime.ToLongDateString
        StTime.Text = Date.Now.ToUniversalTime.ToLongTimeString & " UTC"
        ' In edit or offline mode the date and time fields hold the record's or the user's values,
        ' so they are not overwritten; otherwise 14:05 UTC becomes "1405".
        If Not (EditMode Or OffLineLogging) Then
            log_time.Text = Date.Now.ToUniversalTime.ToString("HHmm")
            log_date.Text = Date.Now.ToUniversalTime.ToString(DateFormat(AppSettings.FormatIndex))
        End If
        'https://docs.microsoft.com/en-us/dotnet/api/system.windows.input.keyboard.capslock?redirectedfrom=MSDN&view=netframework-4.7.2

        lblCapsLock.Enabled = My.Computer.Keyboard.CapsLock
        ' The indicator labels are greyed out whenever the lock is off.
        lblNumLock.Enabled = My.Computer.Keyboard.NumLock
    End Sub
    ''' <summary>
    ''' Order matters: folders and the database file must exist before the ini, settings and
    ''' RefreshData use them, and PopulateModes must run before a stored mode can be selected.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load
        '======================================================
        'Initial form load and creates folder structure
        '======================================================
        appIcon = Icon
        ' Allows TLS 1.1 and 1.2 for HTTPS requests made later through ServicePointManager-based
        ' web classes.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls11 Or
                                                          System.Net.SecurityProtocolType.Tls12

        dgv.ColumnHeadersDefaultCellStyle.Font =
            New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
        ' The working database lives in the public folder, not the application folder.
        DatabaseName = PublicFolder & "Win1010.db"
        If Not Directory.Exists(PublicFolder) Then
            Directory.CreateDirectory(PublicFolder)
            ' Only a newly created public folder counts as a first run.
            FirstRun = True
        End If
        If Not Directory.Exists(AwardsFolder) Then
            Directory.CreateDirectory(AwardsFolder)
            ' The desktop shortcut is made only when the awards folder is first created.
            CreateDesktopShortcut(AwardsFolder, "Win1010 Award Documents",
                                  "Folder for the storage of award submission documents")
        End If
        If Not Directory.Exists(ContestFolder) Then Directory.CreateDirectory(ContestFolder)
        ' Templates are copied only when the folder is new; if the folder exists but a file is
        ' missing, it is not replaced, and File.Copy throws if a source file is absent.
        If Not Directory.Exists(AwardsSource) Then
            Directory.CreateDirectory(AwardsSource)
            File.Copy(ApplicationFolder & "BarApp.xlsx", AwardsSource & "BarApp.xlsx")
            File.Copy(ApplicationFolder & "countyApp.xlsx", AwardsSource & "countyApp.xlsx")
            File.Copy(ApplicationFolder & "DigBarApp.xlsx", AwardsSource & "DigBarApp.xlsx")
            File.Copy(ApplicationFolder & "DXBarApp.xlsx", AwardsSource & "DXBarApp.xlsx")
            File.Copy(ApplicationFolder & "PfxBarApp.xlsx", AwardsSource & "PfxBarApp.xlsx")
            File.Copy(ApplicationFolder & "VPBarApp.xlsx", AwardsSource & "VPBarApp.xlsx")
            File.Copy(ApplicationFolder & "WASApp.xlsx", AwardsSource & "WASApp.xlsx")
        End If
        ' The shipped database is copied only when none exists, so an existing log is never
        ' overwritten.
        If Not File.Exists(DatabaseName) Then
            File.Copy(ApplicationFolder & "Win1010.db", DatabaseName)
        End If
        'Load Options and ini settings
        ini = New IniFiles(PublicFolder & "Win1010V4.ini")
        ' Position defaults to 100,100; size defaults to the designer size.
        Top = ini.GetInteger(Name, "Top", 100)
        Left = ini.GetInteger(Name, "Left", 100)
        Height = ini.GetInteger(Name, "Height", Height)
        Width = ini.GetInteger(Name, "Width", Width)
        LookupType = ini.GetInteger("Lookup", "Type", 0)
        'Application settings and environment
        UpdateFontsColors(Me)
        ' The defaults from the constructor are passed in and returned when the ini has no entry.
        coln = ini.GetStringArray("Application", "VColumn Names", coln)
        colw = ini.GetIntegerArray("Application", "VColumn Widths", colw)
        ' For the defaults this gives "pkey,Date_Time,Callsign,...,PFX", the select list
        ' RefreshData uses.
        LogColNames = String.Join(",", coln.ToArray)
        'Get the applications extlookup object to external databases
        logrecord = New TCurrentRecord
        ' The record and personal objects are created before the settings and lookup objects that
        ' the rest of Load relies on.
        MyPersonal = New TMyPersonal
        'Get application settings
        AppSettings = New TAppSettings
        ' Created here so Closing can close and dispose it.
        MyExtLookup = New MyLookup
        ' AppSettings must exist before this line and before RefreshData, which both read it.
        mnuShortCut.Visible = Not AppSettings.HideShortcut

        ' Needs LogColNames and colw set above, since it selects those columns and applies those
        ' widths.
        RefreshData()
        PopulateQTH()
        PopulateModes()
        ' Selecting an item the combo box does not contain leaves the selection unchanged.
        log_modes.SelectedItem = AppSettings.CurrentMode
        log_band.SelectedItem = AppSettings.CurrentBand

        dgv.DefaultCellStyle.Font = log_callsign.Font
        ' Both run after the database is in place.
        GetNeededDX()
        GetNeededUS()
        'Testing code for fix to database issue
        If dm.CheckForColumn("key", "zipcodes") Then
            ' The zipcodes table's column named key is renamed to pkey; the check makes this run
            ' only on databases that still have the old name.
            Dim sql As String = "Alter table zipcodes rename key to pkey"
            dm.ExecuteNonQuery(sql)
        End If
        ' Runs last, after the window and data are ready.
        UpdateCheck()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Required to close main form or else code does not terminate as the scoreboard is still open
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves layout and settings, closes the connections, optionally backs up, then closes child
    ''' windows.
    ''' </summary>
    Private Sub MainForm_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        '======================================================
        'Gracefully shutdown application and save settings
        '======================================================
        If radio IsNot Nothing Then radio = Nothing
        ' Names and widths are stored at each column's display position, so a column the user
        ' dragged to the front is saved first. Its header text becomes part of the next select
        ' list, so headers must remain valid log column names.
        For j As Integer = 0 To dgv.Columns.Count - 1
            Dim q As Integer = dgv.Columns(j).DisplayIndex
            coln(q) = dgv.Columns(j).HeaderText
            colw(q) = dgv.Columns(j).Width
        Next
        ' The window's current top, left, height and width go back to the same keys Load reads.
        ini.WriteInteger(Name, "Top", Top)
        ini.WriteInteger(Name, "Left", Left)
        ini.WriteInteger(Name, "Height", Height)
        ini.WriteInteger(Name, "Width", Width)
        ini.WriteInteger("Application", "VBBackColor", BackColor.ToArgb)
        ini.WriteInteger("Application", "VBForeColor", ForeColor.ToArgb)
        ' Written under the same keys Load reads back.
        ini.WriteIntegerArray("Application", "VColumn Widths", colw)
        ini.WriteStringArray("Application", "VColumn Names", coln)
        ' Both connections are closed before the optional backup runs.
        dm.CloseConnection()
        cn.Close()
        If AppSettings.AutoBackup Then Setupvb.BackupDatabase(AppSettings.BackupFolder)
        ' Each child window is closed and disposed only if it was created.
        If Scoreboard IsNot Nothing Then
            Scoreboard.Close()
            Scoreboard.Dispose()
        End If
        If cluster IsNot Nothing Then
            cluster.Close()
            cluster.Dispose()
        End If
        If Pworked IsNot Nothing Then
            Pworked.Close()
            Pworked.Dispose()
        End If
        If MyExtLookup IsNot Nothing Then
            MyExtLookup.Close()
            MyExtLookup.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch each time it is called, so it is safe to call again after
    ''' settings change.
    ''' </summary>
    Public Sub RefreshData()
        '======================================================
        'Refreshes the data in the log datagrid.
        '======================================================
        Refreshing = True
        Dim sql As String = "select " & LogColNames & " from log order by Date_Time desc"
        ' One connection is kept for the form and reopened on each refresh.
        If cn Is Nothing Then
            cn = New SQLiteConnection("Data Source=" & DatabaseName)
        End If
        cn.Open()
        cmd = New SQLiteCommand(sql, cn)
        da = New SQLiteDataAdapter(cmd)
        ds = New DataSet
        ' The command builders read the adapter's select command to work out the table and key for
        ' the commands they generate.
        da.SelectCommand = New SQLiteCommand(sql, cn)
        ' The commands are generated from the select above, so they only cover the columns in
        ' LogColNames.
        ' The update finds its row by pkey alone: read-back dates and flag texts don't compare equal.
        da.UpdateCommand = New SQLiteCommandBuilder(da) With {.ConflictOption = ConflictOption.OverwriteChanges}.GetUpdateCommand
        ' The delete and insert commands come from separate builders that keep the default
        ' conflict option.
        da.DeleteCommand = New SQLiteCommandBuilder(da).GetDeleteCommand
        da.InsertCommand = New SQLiteCommandBuilder(da).GetInsertCommand
        ' Rows come back newest first because of the order by in the select.
        da.Fill(ds, "log")
        ' Unbound first: Mono's grid keeps its old row position when the new list is shorter, and throws.
        dgv.DataSource = Nothing
        ' The navigator and grid share one binding source, so moving in either moves both.
        bs1.DataSource = ds.Tables("log")
        bn1.BindingSource = bs1
        dgv.DataSource = bs1

        'Set column widths
        For j As Integer = 0 To colw.Count - 1
            ' The loop runs over colw's count, so colw must not have more entries than the grid
            ' has columns.
            dgv.Columns(j).Width = colw(j)
        Next

        'cosmetic fails using the Header Text
        dgv.Columns("Date_Time").DefaultCellStyle.Format = DateFormat(AppSettings.FormatIndex) & TimeFormat

        'Handle settings of column visibility
        dgv.Columns("pkey").Visible = AppSettings.DisplayPrimaryKey
        ' Columns are found by name, so each name used here must appear in LogColNames; NEWCO,
        ' NEWCTY and SPARE are always hidden whatever the settings say.
        dgv.Columns("QSONOTE").Visible = AppSettings.DisplayQSONotes
        dgv.Columns("City").Visible = AppSettings.DisplayGridGroup
        dgv.Columns("Grid").Visible = AppSettings.DisplayGridGroup
        dgv.Columns("QRZ").Visible = AppSettings.DisplayQSLGroup
        dgv.Columns("QSL").Visible = AppSettings.DisplayQSLGroup
        dgv.Columns("EQSL").Visible = AppSettings.DisplayQSLGroup
        dgv.Columns("LOTW").Visible = AppSettings.DisplayQSLGroup
        dgv.Columns("QRZ").Visible = AppSettings.DisplayQSLGroup
        dgv.Columns("BAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("COBAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("VPBAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("MBAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("CW").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("MOBILE").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("DXBAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("DIGBAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("PXBAR").Visible = AppSettings.DisplayAwardsGroup
        dgv.Columns("RSTS").Visible = AppSettings.DisplayRSTGroup
        dgv.Columns("RSTR").Visible = AppSettings.DisplayRSTGroup
        dgv.Columns("NEWCO").Visible = False
        dgv.Columns("NEWCTY").Visible = False
        dgv.Columns("SPARE").Visible = False

        ' The connection stays closed between refreshes; a data adapter opens a closed connection
        ' itself when it fills or updates.
        cn.Close()
        ' Keeps the scoreboard in step with the reloaded log.
        If Scoreboard IsNot Nothing Then Scoreboard.Refreshme()
        Refreshing = False
    End Sub

    ''' <summary>
    ''' Records a user's resize at the column's display position so Closing saves it.
    ''' </summary>
    Private Sub dgv_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgv.ColumnWidthChanged
        'Make sure user column widths remembered
        If Refreshing Then Return
        colw(e.Column.DisplayIndex) = e.Column.Width

    End Sub
#End Region

#Region "Menu Items"
    Private Sub FontAndColorsToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles FontAndColorsToolStripMenuItem.Click
        '======================================================
        'Handles fonts and colors
        '======================================================
        Dim frm As New FormFontColor
        ' Colours are re-applied to this form and any open scoreboard or cluster window only when
        ' the dialog is confirmed.
        If frm.ShowDialog(Me) = DialogResult.OK Then
            UpdateFontsColors(Me)
            MenuStrip1.BackColor = BackColor
            If Scoreboard IsNot Nothing Then Scoreboard.BackColor = BackColor
            If DXCluster IsNot Nothing Then DXCluster.BackColor = BackColor
        End If
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        '======================================================
        'Handles display of about version
        '======================================================
        Dim frm As New AboutBox
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' US mode lists state ids; DX mode lists country names. Both are sorted, and the list is
    ''' rebuilt each time.
    ''' </summary>
    Private Sub PopulateQTH()
        '======================================================
        'Populates the State/Country selection on change of US/DX radio buttons and init forms
        '======================================================
        If Not isactive Then Return
        Dim sql As String
        If rbUS.Checked Then
            sql = "select id from state order by id"
        Else
            sql = "select name from country order by name"
        End If
        log_qth.Items.Clear()
        Dim dt As DataTable = dm.GetDataTable(sql, "QTH")
        For Each row As DataRow In dt.Rows
            log_qth.Items.Add(row.Item(0))
        Next
    End Sub
    ''' <summary>
    ''' An empty state leaves the current county list untouched. The state is upper-cased and its
    ''' quotes doubled for the SQL literal, so "o'x" becomes "O''X".
    ''' </summary>
    Private Sub PopulateCounty(state As String)
        '======================================================
        'Populates the County selection based upon state selection
        '======================================================
        If state = "" Then Return
        Dim sql As String = "select name from county where state='" & state.ToUpper.Replace("'", "''") & "' order by name"
        log_county.Items.Clear()
        Dim dt As DataTable = dm.GetDataTable(sql, "County")
        For Each row As DataRow In dt.Rows
            log_county.Items.Add(row.Item(0))
        Next
    End Sub
    Private Sub PopulateModes()
        '======================================================
        'Populates the Mode table
        '======================================================
        Dim sql As String = "select name from modes order by name"
        log_modes.Items.Clear()
        Dim dt As DataTable = dm.GetDataTable(sql, "modes")
        For Each row As DataRow In dt.Rows
            log_modes.Items.Add(row.Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Both radio buttons raise CheckedChanged when the choice switches, so this body runs twice
    ''' per switch.
    ''' </summary>
    Private Sub rbUS_Click(sender As Object, e As EventArgs) Handles rbUS.CheckedChanged, rbDX.CheckedChanged
        '======================================================
        'Configure screen for US vs DX entry selection
        '======================================================
        log_county.Enabled = rbUS.Checked
        lblUSCounty.Enabled = rbUS.Checked
        PopulateQTH()
        ' The old selection belongs to the other list, so it is cleared.
        log_qth.SelectedIndex = -1
        log_qth.Text = ""
        ' Clear editor
        If rbDX.Checked Then
            log_county.Text = ""
            log_county.SelectedIndex = -1
            log_county.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Fills the current record's location fields from the chosen state or country, and derives
    ''' bearing, distance and grid from that place's stored coordinates.
    ''' </summary>
    Private Sub log_qth_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles log_qth.SelectedIndexChanged, log_qth.SelectedValueChanged
        '======================================================
        'Handles drop down of state or country selection
        '======================================================
        Dim q As String = log_qth.SelectedItem
        Dim sql As String
        Dim z As New MyApplication.MaidenheadLocator.LatLong
        ' Typed text that is not a list item leaves SelectedItem as Nothing, so nothing is
        ' updated.
        If q IsNot Nothing Then 'If item was selected from the cbbox
            If rbUS.Checked Then
                PopulateCounty(log_qth.SelectedItem)
                logrecord.state = q
                logrecord.country = "United States"
                ' Every US state is logged with country "United States" and DXCC 291.
                logrecord.dxcc = 291
                sql = "Select latitude,longitude from state where id='" & q.Replace("'", "''") & "'"
            Else
                logrecord.state = ""
                logrecord.country = q
                logrecord.dxcc = GetDXCC(q)
                sql = "Select latitude,longitude from country where name='" & q.Replace("'", "''") & "'"
            End If
            Dim dt As DataTable = dm.GetDataTable(sql, "geo")
            ' Assumes the lookup returns at least one row; Rows(0) throws on an empty table.
            z.Lat = dt.Rows(0).Item("latitude")
            z.Long = dt.Rows(0).Item("longitude")
            ' A zero in either coordinate is treated as missing, so a place at latitude 0 gets no
            ' bearing or grid.
            If z.Lat <> 0 And z.Long <> 0 Then
                UpdateBearingDistance(z)
                log_grid.Text = MyApplication.MaidenheadLocator.LatLongToLocator(z)
            End If
            'Check contest status
            If AppSettings.CurrentBand = "10M" Then CheckStatus()
        End If
    End Sub
#End Region

#Region "Status Color Code"
    ''' <summary>
    ''' Each query looks for an earlier log row with the same value; an empty scalar means it is
    ''' new, so the field is coloured and the matching award flag on the current record is set to
    ''' "N".
    ''' </summary>
    Private Sub CheckStatus()

        ' Without a 10-10 number none of the checks run.
        If log_tenten.Text = "" Then Return
        Dim sql As String
        ' Insert mode tests the current mode from settings; edit mode tests the mode selected for
        ' the record.
        If (Not EditMode And isDigitalModes(AppSettings.CurrentMode)) Or
            (EditMode And isDigitalModes(log_modes.SelectedItem)) Then
            ' Handle testing of digital contests
            sql = "select tenten from log where tenten=$p0 and mode=$p1"
            ' A digital mode is new when this number has no row with that mode; it is marked light
            ' blue.
            If dm.ExecuteScalar(sql, log_tenten.Text, AppSettings.CurrentMode) = "" Then
                log_modes.BackColor = Color.LightBlue
                logrecord.DIGBAR = "N"c
            End If
        ElseIf AppSettings.CurrentMode = "CW" Then
            'Current contest is 10M CW
            sql = "select tenten from log where tenten=$p0 and mode='CW'"
            If dm.ExecuteScalar(sql, log_tenten.Text) = "" Then
                ' CW newness is marked green; voice modes below count AM, FM and SSB together and
                ' are marked red.
                log_modes.BackColor = Color.Green
                logrecord.CW = "N"c
            End If

        ElseIf {"AM", "FM", "SSB"}.Contains(AppSettings.CurrentMode) Then
            'Current contests are 10MFM, 10MSSB or 10MAM
            sql = "select tenten from log where tenten=$p0 and mode in ('AM','FM','SSB')"
            If dm.ExecuteScalar(sql, log_tenten.Text) = "" Then
                log_modes.BackColor = Color.Red
                logrecord.BAR = "N"
            End If
        End If
        ' Checked whatever the mode: a number never logged at all turns the 10-10 box red.
        sql = "select tenten from log where tenten=$p0"
        If dm.ExecuteScalar(sql, log_tenten.Text) = "" Then
            log_tenten.BackColor = Color.Red
            logrecord.BAR = "N"
        End If

        ' Skipped when no VP is entered.
        If log_vp.Text <> "" Then
            sql = "Select VP from log where VP=$p0"
            If dm.ExecuteScalar(sql, log_vp.Text) = "" Then
                log_vp.BackColor = Color.Red
                logrecord.VPBAR = "N"c
            End If
        End If
        ' A state is new when no row has it; a county is new only within its state.
        If rbUS.Checked And log_qth.SelectedItem <> "" Then
            Dim state As String = log_qth.SelectedItem
            sql = "select state from log where STATE='" & state.Replace("'", "''") & "'"
            If dm.ExecuteScalar(sql) = "" Then
                log_qth.BackColor = Color.Red
            End If
            If log_county.Text <> "" Then
                Dim county As String = log_county.Text
                sql = "select county from log where STATE='" & state.Replace("'", "''") & "' and county='" & county.Replace("'", "''") & "'"
                If dm.ExecuteScalar(sql) = "" Then
                    log_county.BackColor = Color.Red
                    logrecord.COBAR = "N"c
                End If
            End If
        End If
        ' Only in DX mode, matching the country to earlier rows.
        If rbDX.Checked And log_qth.Text <> "" Then
            Dim country As String = log_qth.SelectedItem
            sql = "select country FROM log where country='" & Replace(country, "'", "''") & "'"
            If dm.ExecuteScalar(sql) = "" Then
                log_qth.BackColor = Color.Red
                logrecord.DXBAR = "N"c
            End If
        End If

        ' The prefix is always stored on the record, even when it has been logged before.
        Dim prefix As String = GetPrefix(log_callsign.Text)
        logrecord.prefix = prefix
        sql = "select PFX FROM log where PFX='" & Replace(prefix, "'", "''") & "'"
        If dm.ExecuteScalar(sql) = "" Then
            log_callsign.BackColor = Color.Red
            logrecord.PXBAR = "N"c
        End If
    End Sub


#End Region

#Region "All Other Menu Items"

    Private Sub PersonalToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles PersonalToolStripMenuItem.Click
        '======================================================
        'Handles Personal Data Setup
        '======================================================
        Dim s As New Personal
        s.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Copies the settings into the dialog and copies them back only on OK; the ini is then flushed
    ''' and RefreshData re-applies column visibility and the date format.
    ''' </summary>
    Private Sub ApplicaitonToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ApplicaitonToolStripMenuItem.Click
        Dim frm As New Setupvb
        frm.log_cluster.Checked = AppSettings.LogShowCluster
        frm.log_Pwork.Checked = AppSettings.LogShowPwork
        frm.log_external.Checked = AppSettings.LogShowExternal
        frm.log_radio.Checked = AppSettings.LogShowRadio
        frm.cbPwork.Checked = AppSettings.CheckPWork
        frm.cbDB95.Checked = AppSettings.CheckDB95
        frm.cbMember.Checked = AppSettings.CheckMembers
        frm.cbExternal.Checked = AppSettings.CheckExternal
        frm.cbRSTS.Checked = AppSettings.AutoFillRSTS
        frm.cbRSTR.Checked = AppSettings.AutoFillRSTR
        frm.cbepc070.Checked = AppSettings.AutoFillEPC070
        ' UOM values 2, 1 and 0 map to rbSM, rbNM and rbKM.
        frm.rbSM.Checked = AppSettings.UOM = 2
        frm.rbNM.Checked = AppSettings.UOM = 1
        frm.rbKM.Checked = AppSettings.UOM = 0
        frm.cbHideShortCut.Checked = AppSettings.HideShortcut
        frm.cbUpdateDB95.Checked = AppSettings.UpdateDB95
        frm.cbPrimaryKey.Checked = AppSettings.DisplayPrimaryKey
        frm.cbRSTGroup.Checked = AppSettings.DisplayRSTGroup
        frm.cbAwardsGroup.Checked = AppSettings.DisplayAwardsGroup
        frm.cbQSONotes.Checked = AppSettings.DisplayQSONotes
        frm.cbGridGroup.Checked = AppSettings.DisplayGridGroup
        frm.cbQSLgroup.Checked = AppSettings.DisplayQSLGroup
        frm.cbAuto.Checked = AppSettings.AutoBackup
        frm.edFilename.Text = AppSettings.BackupFolder

        frm.FormatIndex = AppSettings.FormatIndex

        'Show the form
        If frm.ShowDialog(Me) = DialogResult.OK Then
            'Update all variables
            AppSettings.LogShowCluster = frm.log_cluster.Checked
            AppSettings.LogShowPwork = frm.log_Pwork.Checked
            AppSettings.LogShowExternal = frm.log_external.Checked
            AppSettings.LogShowRadio = frm.log_radio.Checked

            AppSettings.CheckPWork = frm.cbPwork.Checked
            AppSettings.CheckDB95 = frm.cbDB95.Checked
            AppSettings.CheckMembers = frm.cbMember.Checked
            AppSettings.CheckExternal = frm.cbExternal.Checked

            AppSettings.AutoFillRSTS = frm.cbRSTS.Checked
            AppSettings.AutoFillRSTR = frm.cbRSTR.Checked
            AppSettings.AutoFillEPC070 = frm.cbepc070.Checked
            AppSettings.FormatIndex = frm.FormatIndex


            AppSettings.HideShortcut = frm.cbHideShortCut.Checked
            ' The shortcut menu item is shown or hidden at once, without waiting for a restart.
            mnuShortCut.Visible = Not AppSettings.HideShortcut
            AppSettings.UpdateDB95 = frm.cbUpdateDB95.Checked

            AppSettings.HideShortcut = frm.cbHideShortCut.Checked
            AppSettings.UpdateDB95 = frm.cbUpdateDB95.Checked


            AppSettings.DisplayPrimaryKey = frm.cbPrimaryKey.Checked
            AppSettings.DisplayRSTGroup = frm.cbRSTGroup.Checked
            AppSettings.DisplayAwardsGroup = frm.cbAwardsGroup.Checked
            AppSettings.DisplayQSONotes = frm.cbQSONotes.Checked
            AppSettings.DisplayGridGroup = frm.cbGridGroup.Checked
            AppSettings.DisplayQSLGroup = frm.cbQSLgroup.Checked
            AppSettings.AutoBackup = frm.cbAuto.Checked
            AppSettings.BackupFolder = frm.edFilename.Text.Trim

            ' Exactly one radio button is checked, so exactly one of these assignments applies.
            If frm.rbSM.Checked Then AppSettings.UOM = 2
            If frm.rbNM.Checked Then AppSettings.UOM = 1
            If frm.rbKM.Checked Then AppSettings.UOM = 0
            ' The ini is flushed before the grid reload.
            ini.Flush()
            RefreshData()
        End If
        frm = Nothing
    End Sub

    Private Sub tsbtnRefresh_Click(sender As Object, e As EventArgs)
        '======================================================
        'Handles refreshing of data
        '======================================================
        RefreshData()
    End Sub

    Private Sub LookupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LookupToolStripMenuItem.Click
        '======================================================
        'Handles selection of external lookup services
        '======================================================
        Dim frm As New ExtLookup
        frm.ShowDialog(Me)
    End Sub
    Private Sub DXClusterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles _
        DXClusterToolStripMenuItem1.Click
        '======================================================
        'Handle the DX cluster setup
        '======================================================
        Dim frm As New ClusterSetup
        frm.ShowDialog(Me)
    End Sub

    Private Sub DXClusterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles _
        DXClusterToolStripMenuItem.Click
        LaunchCluster()
    End Sub

    ''' <summary>
    ''' Reuses the open cluster window; a new one is made when none exists or the old one was
    ''' disposed by closing it.
    ''' </summary>
    Private Sub LaunchCluster()
        '======================================================
        'Handles the Cluster display and creation
        '======================================================
        If cluster Is Nothing Then
            cluster = New DXCluster
        ElseIf cluster.IsDisposed Then
            cluster = New DXCluster
        End If

        cluster.Show()
    End Sub

    Private Sub ContestNamesToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ContestNamesToolStripMenuItem.Click
        ' The utility form runs its query before it is shown; the caption names the table.
        Dim frm As New frmDataUtility
        Dim sql As String = "Select * from Contest"
        frm.Execute(sql, "Contest Table")
        frm.ShowDialog(Me)
    End Sub

    Private Sub CountryToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles CountryToolStripMenuItem.Click
        Dim frm As New frmDataUtility
        Dim sql As String = "Select * from Country order by name"
        frm.Execute(sql, "Country Table")
        frm.ShowDialog(Me)
    End Sub

    Private Sub CountyToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles CountyToolStripMenuItem.Click
        Dim frm As New frmDataUtility
        Dim sql As String = "Select * from County order by state,name"
        frm.Execute(sql, "County Table")
        frm.ShowDialog(Me)
    End Sub
#End Region

End Class
