Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenExistingContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatabaseUtilitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContestNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXCusterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OMXYLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P070ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrefixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenTenUSersDB95ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZipCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Win1010ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADIFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADIFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateDatabasesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TruncateLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenPublicFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXClusterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRadioContgrol = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowOMXYLTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOffLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateContestUsersForLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoSizeColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicaitonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LookupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXClusterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontAndColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowScoreboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlgnCountryDXCCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridSquareUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USCountyUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZipToCountyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateCountryPrefixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchiveDeleteContestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AwardsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitilizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DXCountriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USCountiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QSLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MemberLookupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VPLookupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevisionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.stDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBD = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stContestMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SteditMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCapsLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNumLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.log_btnDelete = New System.Windows.Forms.Button()
        Me.log_btnpdate = New System.Windows.Forms.Button()
        Me.log_btnInfo = New System.Windows.Forms.Button()
        Me.log_btnclear = New System.Windows.Forms.Button()
        Me.log_btnadd = New System.Windows.Forms.Button()
        Me.log_btnupdate = New System.Windows.Forms.Button()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.layoutLog = New System.Windows.Forms.TableLayoutPanel()
        Me.layutLogTop = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.log_lbltenten = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUSCounty = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbUS = New System.Windows.Forms.RadioButton()
        Me.rbDX = New System.Windows.Forms.RadioButton()
        Me.log_callsign = New System.Windows.Forms.TextBox()
        Me.log_tenten = New System.Windows.Forms.TextBox()
        Me.log_name = New System.Windows.Forms.TextBox()
        Me.log_city = New System.Windows.Forms.TextBox()
        Me.log_qth = New System.Windows.Forms.ComboBox()
        Me.log_county = New System.Windows.Forms.ComboBox()
        Me.log_band = New System.Windows.Forms.ComboBox()
        Me.layoutlogmiddle = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.log_lblvp = New System.Windows.Forms.Label()
        Me.lblepc = New System.Windows.Forms.Label()
        Me.lbl070 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.log_grid = New System.Windows.Forms.TextBox()
        Me.log_rstr = New System.Windows.Forms.TextBox()
        Me.log_rsts = New System.Windows.Forms.TextBox()
        Me.log_vp = New System.Windows.Forms.TextBox()
        Me.log_epc = New System.Windows.Forms.TextBox()
        Me.log_p070 = New System.Windows.Forms.TextBox()
        Me.log_date = New System.Windows.Forms.TextBox()
        Me.log_time = New System.Windows.Forms.TextBox()
        Me.log_modes = New System.Windows.Forms.ComboBox()
        Me.layoutlogbottom = New System.Windows.Forms.TableLayoutPanel()
        Me.log_notes = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblOMXYL = New System.Windows.Forms.Label()
        Me.hascallnote = New System.Windows.Forms.Label()
        Me.log_mobile = New System.Windows.Forms.CheckBox()
        Me.btnDXSpot = New System.Windows.Forms.Button()
        Me.bn1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bs1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboSearch = New System.Windows.Forms.ToolStripComboBox()
        Me.edSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.lblOffLine = New System.Windows.Forms.ToolStripLabel()
        Me.tsProgramUpdate = New System.Windows.Forms.ToolStripLabel()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.layoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.layoutLog.SuspendLayout()
        Me.layutLogTop.SuspendLayout()
        Me.layoutlogmiddle.SuspendLayout()
        Me.layoutlogbottom.SuspendLayout()
        CType(Me.bn1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bn1.SuspendLayout()
        CType(Me.bs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.ConfigurationToolStripMenuItem, Me.UtilityToolStripMenuItem, Me.ContestToolStripMenuItem, Me.AwardsToolStripMenuItem, Me.QSLToolStripMenuItem, Me.mnuShortCut, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1176, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewContestToolStripMenuItem, Me.OpenExistingContestToolStripMenuItem, Me.ToolStripMenuItem1, Me.DatabaseUtilitiesToolStripMenuItem, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem, Me.UpdateDatabasesToolStripMenuItem, Me.TruncateLogToolStripMenuItem, Me.OpenPublicFolderToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewContestToolStripMenuItem
        '
        Me.NewContestToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.NewContestToolStripMenuItem.Name = "NewContestToolStripMenuItem"
        Me.NewContestToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewContestToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.NewContestToolStripMenuItem.Text = "New Contest"
        '
        'OpenExistingContestToolStripMenuItem
        '
        Me.OpenExistingContestToolStripMenuItem.Image = My.Resources.Resources.document_open_recent
        Me.OpenExistingContestToolStripMenuItem.Name = "OpenExistingContestToolStripMenuItem"
        Me.OpenExistingContestToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenExistingContestToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.OpenExistingContestToolStripMenuItem.Text = "Open Existing Contest"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(231, 6)
        '
        'DatabaseUtilitiesToolStripMenuItem
        '
        Me.DatabaseUtilitiesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContestNamesToolStripMenuItem, Me.CountryToolStripMenuItem, Me.CountyToolStripMenuItem, Me.DXCusterToolStripMenuItem, Me.EPCToolStripMenuItem, Me.ModesToolStripMenuItem, Me.OMXYLToolStripMenuItem, Me.P070ToolStripMenuItem, Me.PrefixToolStripMenuItem, Me.StateToolStripMenuItem, Me.TenTenUSersDB95ToolStripMenuItem, Me.ZipCodesToolStripMenuItem})
        Me.DatabaseUtilitiesToolStripMenuItem.Name = "DatabaseUtilitiesToolStripMenuItem"
        Me.DatabaseUtilitiesToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.DatabaseUtilitiesToolStripMenuItem.Text = "Database Utilities"
        '
        'ContestNamesToolStripMenuItem
        '
        Me.ContestNamesToolStripMenuItem.Name = "ContestNamesToolStripMenuItem"
        Me.ContestNamesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ContestNamesToolStripMenuItem.Text = "Contest Names"
        Me.ContestNamesToolStripMenuItem.Visible = False
        '
        'CountryToolStripMenuItem
        '
        Me.CountryToolStripMenuItem.Name = "CountryToolStripMenuItem"
        Me.CountryToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CountryToolStripMenuItem.Text = "Country"
        '
        'CountyToolStripMenuItem
        '
        Me.CountyToolStripMenuItem.Name = "CountyToolStripMenuItem"
        Me.CountyToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CountyToolStripMenuItem.Text = "County"
        '
        'DXCusterToolStripMenuItem
        '
        Me.DXCusterToolStripMenuItem.Name = "DXCusterToolStripMenuItem"
        Me.DXCusterToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DXCusterToolStripMenuItem.Text = "DX Custer"
        '
        'EPCToolStripMenuItem
        '
        Me.EPCToolStripMenuItem.Name = "EPCToolStripMenuItem"
        Me.EPCToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EPCToolStripMenuItem.Text = "EPC"
        '
        'ModesToolStripMenuItem
        '
        Me.ModesToolStripMenuItem.Name = "ModesToolStripMenuItem"
        Me.ModesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ModesToolStripMenuItem.Text = "Modes"
        '
        'OMXYLToolStripMenuItem
        '
        Me.OMXYLToolStripMenuItem.Name = "OMXYLToolStripMenuItem"
        Me.OMXYLToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OMXYLToolStripMenuItem.Text = "OM/XYL"
        '
        'P070ToolStripMenuItem
        '
        Me.P070ToolStripMenuItem.Name = "P070ToolStripMenuItem"
        Me.P070ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.P070ToolStripMenuItem.Text = "P070"
        '
        'PrefixToolStripMenuItem
        '
        Me.PrefixToolStripMenuItem.Name = "PrefixToolStripMenuItem"
        Me.PrefixToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrefixToolStripMenuItem.Text = "Prefix"
        '
        'StateToolStripMenuItem
        '
        Me.StateToolStripMenuItem.Name = "StateToolStripMenuItem"
        Me.StateToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.StateToolStripMenuItem.Text = "State"
        '
        'TenTenUSersDB95ToolStripMenuItem
        '
        Me.TenTenUSersDB95ToolStripMenuItem.Name = "TenTenUSersDB95ToolStripMenuItem"
        Me.TenTenUSersDB95ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TenTenUSersDB95ToolStripMenuItem.Text = "TenTen USers (DB95)"
        '
        'ZipCodesToolStripMenuItem
        '
        Me.ZipCodesToolStripMenuItem.Name = "ZipCodesToolStripMenuItem"
        Me.ZipCodesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ZipCodesToolStripMenuItem.Text = "Zip Codes"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Win1010ToolStripMenuItem, Me.ADIFToolStripMenuItem1})
        Me.ImportToolStripMenuItem.Image = My.Resources.Resources.document_revert_rtl
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ImportToolStripMenuItem.Text = "Import"
        '
        'Win1010ToolStripMenuItem
        '
        Me.Win1010ToolStripMenuItem.Name = "Win1010ToolStripMenuItem"
        Me.Win1010ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.Win1010ToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.Win1010ToolStripMenuItem.Text = "Win1010"
        '
        'ADIFToolStripMenuItem1
        '
        Me.ADIFToolStripMenuItem1.Name = "ADIFToolStripMenuItem1"
        Me.ADIFToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.ADIFToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.ADIFToolStripMenuItem1.Text = "ADIF"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADIFToolStripMenuItem, Me.CSVToolStripMenuItem})
        Me.ExportToolStripMenuItem.Image = My.Resources.Resources.document_revert
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'ADIFToolStripMenuItem
        '
        Me.ADIFToolStripMenuItem.Name = "ADIFToolStripMenuItem"
        Me.ADIFToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.ADIFToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ADIFToolStripMenuItem.Text = "ADIF"
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        Me.CSVToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.CSVToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CSVToolStripMenuItem.Text = "CSV"
        '
        'UpdateDatabasesToolStripMenuItem
        '
        Me.UpdateDatabasesToolStripMenuItem.Name = "UpdateDatabasesToolStripMenuItem"
        Me.UpdateDatabasesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.UpdateDatabasesToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.UpdateDatabasesToolStripMenuItem.Text = "Update Databases"
        '
        'TruncateLogToolStripMenuItem
        '
        Me.TruncateLogToolStripMenuItem.Name = "TruncateLogToolStripMenuItem"
        Me.TruncateLogToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.TruncateLogToolStripMenuItem.Text = "Truncate Log"
        '
        'OpenPublicFolderToolStripMenuItem
        '
        Me.OpenPublicFolderToolStripMenuItem.Image = My.Resources.Resources.folder_new
        Me.OpenPublicFolderToolStripMenuItem.Name = "OpenPublicFolderToolStripMenuItem"
        Me.OpenPublicFolderToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.OpenPublicFolderToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.OpenPublicFolderToolStripMenuItem.Text = "Open Public Folder"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(231, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.application_exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DXClusterToolStripMenuItem, Me.mnuRadioContgrol, Me.ShowOMXYLTableToolStripMenuItem, Me.mnuOffLine, Me.UpdateContestUsersForLogToolStripMenuItem, Me.AutoSizeColumnsToolStripMenuItem, Me.LogServerToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 19)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'DXClusterToolStripMenuItem
        '
        Me.DXClusterToolStripMenuItem.Name = "DXClusterToolStripMenuItem"
        Me.DXClusterToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.DXClusterToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.DXClusterToolStripMenuItem.Text = "DX Cluster"
        '
        'mnuRadioContgrol
        '
        Me.mnuRadioContgrol.Name = "mnuRadioContgrol"
        Me.mnuRadioContgrol.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuRadioContgrol.Size = New System.Drawing.Size(314, 22)
        Me.mnuRadioContgrol.Text = "Show Radio Control"
        '
        'ShowOMXYLTableToolStripMenuItem
        '
        Me.ShowOMXYLTableToolStripMenuItem.Name = "ShowOMXYLTableToolStripMenuItem"
        Me.ShowOMXYLTableToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ShowOMXYLTableToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ShowOMXYLTableToolStripMenuItem.Text = "Show OM/XYL Table"
        '
        'mnuOffLine
        '
        Me.mnuOffLine.Name = "mnuOffLine"
        Me.mnuOffLine.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuOffLine.Size = New System.Drawing.Size(314, 22)
        Me.mnuOffLine.Text = "Offline Logging"
        '
        'UpdateContestUsersForLogToolStripMenuItem
        '
        Me.UpdateContestUsersForLogToolStripMenuItem.Name = "UpdateContestUsersForLogToolStripMenuItem"
        Me.UpdateContestUsersForLogToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.UpdateContestUsersForLogToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.UpdateContestUsersForLogToolStripMenuItem.Text = "Update Contest users (DB95) from Log"
        '
        'AutoSizeColumnsToolStripMenuItem
        '
        Me.AutoSizeColumnsToolStripMenuItem.Name = "AutoSizeColumnsToolStripMenuItem"
        Me.AutoSizeColumnsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AutoSizeColumnsToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AutoSizeColumnsToolStripMenuItem.Text = "AutoSize Columns"
        '
        'LogServerToolStripMenuItem
        '
        Me.LogServerToolStripMenuItem.Enabled = False
        Me.LogServerToolStripMenuItem.Name = "LogServerToolStripMenuItem"
        Me.LogServerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LogServerToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.LogServerToolStripMenuItem.Text = "Log Server"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicaitonToolStripMenuItem, Me.PersonalToolStripMenuItem, Me.LookupToolStripMenuItem, Me.DXClusterToolStripMenuItem1, Me.FontAndColorsToolStripMenuItem})
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(93, 19)
        Me.ConfigurationToolStripMenuItem.Text = "Configuration"
        '
        'ApplicaitonToolStripMenuItem
        '
        Me.ApplicaitonToolStripMenuItem.Image = My.Resources.Resources.stock_new_address_book
        Me.ApplicaitonToolStripMenuItem.Name = "ApplicaitonToolStripMenuItem"
        Me.ApplicaitonToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ApplicaitonToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ApplicaitonToolStripMenuItem.Text = "Applicaiton"
        '
        'PersonalToolStripMenuItem
        '
        Me.PersonalToolStripMenuItem.Image = My.Resources.Resources.kfm_home
        Me.PersonalToolStripMenuItem.Name = "PersonalToolStripMenuItem"
        Me.PersonalToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PersonalToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PersonalToolStripMenuItem.Text = "Personal"
        '
        'LookupToolStripMenuItem
        '
        Me.LookupToolStripMenuItem.Image = My.Resources.Resources.gtk_cancel
        Me.LookupToolStripMenuItem.Name = "LookupToolStripMenuItem"
        Me.LookupToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LookupToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LookupToolStripMenuItem.Text = "Lookup"
        '
        'DXClusterToolStripMenuItem1
        '
        Me.DXClusterToolStripMenuItem1.Image = My.Resources.Resources.call_start
        Me.DXClusterToolStripMenuItem1.Name = "DXClusterToolStripMenuItem1"
        Me.DXClusterToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DXClusterToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.DXClusterToolStripMenuItem1.Text = "DX Cluster"
        '
        'FontAndColorsToolStripMenuItem
        '
        Me.FontAndColorsToolStripMenuItem.Image = My.Resources.Resources.gtk_bold
        Me.FontAndColorsToolStripMenuItem.Name = "FontAndColorsToolStripMenuItem"
        Me.FontAndColorsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FontAndColorsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FontAndColorsToolStripMenuItem.Text = "Font and Colors"
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowScoreboardToolStripMenuItem, Me.ToolStripMenuItem3, Me.AlgnCountryDXCCToolStripMenuItem, Me.GridSquareUpdateToolStripMenuItem, Me.USCountyUpdateToolStripMenuItem, Me.ZipToCountyToolStripMenuItem, Me.UpdateCountryPrefixToolStripMenuItem})
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(50, 19)
        Me.UtilityToolStripMenuItem.Text = "Utility"
        '
        'ShowScoreboardToolStripMenuItem
        '
        Me.ShowScoreboardToolStripMenuItem.Name = "ShowScoreboardToolStripMenuItem"
        Me.ShowScoreboardToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ShowScoreboardToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ShowScoreboardToolStripMenuItem.Text = "Show Scoreboard"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(263, 6)
        '
        'AlgnCountryDXCCToolStripMenuItem
        '
        Me.AlgnCountryDXCCToolStripMenuItem.Name = "AlgnCountryDXCCToolStripMenuItem"
        Me.AlgnCountryDXCCToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AlgnCountryDXCCToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AlgnCountryDXCCToolStripMenuItem.Text = "Algn Country/DXCC"
        '
        'GridSquareUpdateToolStripMenuItem
        '
        Me.GridSquareUpdateToolStripMenuItem.Name = "GridSquareUpdateToolStripMenuItem"
        Me.GridSquareUpdateToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GridSquareUpdateToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.GridSquareUpdateToolStripMenuItem.Text = "Grid Square Update"
        '
        'USCountyUpdateToolStripMenuItem
        '
        Me.USCountyUpdateToolStripMenuItem.Name = "USCountyUpdateToolStripMenuItem"
        Me.USCountyUpdateToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.USCountyUpdateToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.USCountyUpdateToolStripMenuItem.Text = "US County Update"
        '
        'ZipToCountyToolStripMenuItem
        '
        Me.ZipToCountyToolStripMenuItem.Name = "ZipToCountyToolStripMenuItem"
        Me.ZipToCountyToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ZipToCountyToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ZipToCountyToolStripMenuItem.Text = "Zip to County"
        '
        'UpdateCountryPrefixToolStripMenuItem
        '
        Me.UpdateCountryPrefixToolStripMenuItem.Name = "UpdateCountryPrefixToolStripMenuItem"
        Me.UpdateCountryPrefixToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.UpdateCountryPrefixToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.UpdateCountryPrefixToolStripMenuItem.Text = "Update Country/Prefix"
        '
        'ContestToolStripMenuItem
        '
        Me.ContestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProcessContestToolStripMenuItem, Me.ArchiveDeleteContestToolStripMenuItem})
        Me.ContestToolStripMenuItem.Name = "ContestToolStripMenuItem"
        Me.ContestToolStripMenuItem.Size = New System.Drawing.Size(60, 19)
        Me.ContestToolStripMenuItem.Text = "Contest"
        '
        'ProcessContestToolStripMenuItem
        '
        Me.ProcessContestToolStripMenuItem.Name = "ProcessContestToolStripMenuItem"
        Me.ProcessContestToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ProcessContestToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ProcessContestToolStripMenuItem.Text = "Process Contest"
        '
        'ArchiveDeleteContestToolStripMenuItem
        '
        Me.ArchiveDeleteContestToolStripMenuItem.Name = "ArchiveDeleteContestToolStripMenuItem"
        Me.ArchiveDeleteContestToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.ArchiveDeleteContestToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ArchiveDeleteContestToolStripMenuItem.Text = "Archive/Delete Contest"
        '
        'AwardsToolStripMenuItem
        '
        Me.AwardsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InitilizeToolStripMenuItem, Me.BarsToolStripMenuItem, Me.DXCountriesToolStripMenuItem, Me.USCountiesToolStripMenuItem, Me.WASToolStripMenuItem})
        Me.AwardsToolStripMenuItem.Name = "AwardsToolStripMenuItem"
        Me.AwardsToolStripMenuItem.Size = New System.Drawing.Size(58, 19)
        Me.AwardsToolStripMenuItem.Text = "Awards"
        '
        'InitilizeToolStripMenuItem
        '
        Me.InitilizeToolStripMenuItem.Name = "InitilizeToolStripMenuItem"
        Me.InitilizeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.InitilizeToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.InitilizeToolStripMenuItem.Text = "Initilize"
        '
        'BarsToolStripMenuItem
        '
        Me.BarsToolStripMenuItem.Name = "BarsToolStripMenuItem"
        Me.BarsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.BarsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BarsToolStripMenuItem.Text = "Bars"
        '
        'DXCountriesToolStripMenuItem
        '
        Me.DXCountriesToolStripMenuItem.Name = "DXCountriesToolStripMenuItem"
        Me.DXCountriesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.DXCountriesToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DXCountriesToolStripMenuItem.Text = "DX Countries"
        '
        'USCountiesToolStripMenuItem
        '
        Me.USCountiesToolStripMenuItem.Name = "USCountiesToolStripMenuItem"
        Me.USCountiesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.USCountiesToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.USCountiesToolStripMenuItem.Text = "US Counties"
        '
        'WASToolStripMenuItem
        '
        Me.WASToolStripMenuItem.Name = "WASToolStripMenuItem"
        Me.WASToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.WASToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.WASToolStripMenuItem.Text = "WAS"
        '
        'QSLToolStripMenuItem
        '
        Me.QSLToolStripMenuItem.Enabled = False
        Me.QSLToolStripMenuItem.Name = "QSLToolStripMenuItem"
        Me.QSLToolStripMenuItem.Size = New System.Drawing.Size(40, 19)
        Me.QSLToolStripMenuItem.Text = "QSL"
        '
        'mnuShortCut
        '
        Me.mnuShortCut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuDelete, Me.mnuUpdate, Me.mnuNote, Me.mnuInfo, Me.ToolStripMenuItem4, Me.MemberLookupToolStripMenuItem, Me.VPLookupToolStripMenuItem, Me.ClearEditorToolStripMenuItem})
        Me.mnuShortCut.Name = "mnuShortCut"
        Me.mnuShortCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortCut.Size = New System.Drawing.Size(69, 19)
        Me.mnuShortCut.Text = "Shortcuts"
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = My.Resources.Resources.add
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuAdd.Size = New System.Drawing.Size(181, 22)
        Me.mnuAdd.Text = "Add"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = My.Resources.Resources.editdelete
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(181, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Image = My.Resources.Resources.gtk_redo_ltr
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuUpdate.Size = New System.Drawing.Size(181, 22)
        Me.mnuUpdate.Text = "Update"
        '
        'mnuNote
        '
        Me.mnuNote.Image = My.Resources.Resources.user_available
        Me.mnuNote.Name = "mnuNote"
        Me.mnuNote.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuNote.Size = New System.Drawing.Size(181, 22)
        Me.mnuNote.Text = "Note"
        '
        'mnuInfo
        '
        Me.mnuInfo.Image = My.Resources.Resources.web_browser
        Me.mnuInfo.Name = "mnuInfo"
        Me.mnuInfo.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.mnuInfo.Size = New System.Drawing.Size(181, 22)
        Me.mnuInfo.Text = "Info"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(178, 6)
        '
        'MemberLookupToolStripMenuItem
        '
        Me.MemberLookupToolStripMenuItem.Name = "MemberLookupToolStripMenuItem"
        Me.MemberLookupToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.MemberLookupToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.MemberLookupToolStripMenuItem.Text = "Member Lookup"
        '
        'VPLookupToolStripMenuItem
        '
        Me.VPLookupToolStripMenuItem.Name = "VPLookupToolStripMenuItem"
        Me.VPLookupToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.VPLookupToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.VPLookupToolStripMenuItem.Text = "VP Lookup"
        '
        'ClearEditorToolStripMenuItem
        '
        Me.ClearEditorToolStripMenuItem.Name = "ClearEditorToolStripMenuItem"
        Me.ClearEditorToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ClearEditorToolStripMenuItem.Text = "Clear Editor"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadmeToolStripMenuItem, Me.RevisionsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 19)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ReadmeToolStripMenuItem
        '
        Me.ReadmeToolStripMenuItem.Image = My.Resources.Resources.help
        Me.ReadmeToolStripMenuItem.Name = "ReadmeToolStripMenuItem"
        Me.ReadmeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ReadmeToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ReadmeToolStripMenuItem.Text = "Readme"
        '
        'RevisionsToolStripMenuItem
        '
        Me.RevisionsToolStripMenuItem.Image = My.Resources.Resources.help_faq
        Me.RevisionsToolStripMenuItem.Name = "RevisionsToolStripMenuItem"
        Me.RevisionsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.RevisionsToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.RevisionsToolStripMenuItem.Text = "Revisions"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.gtk_about
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stDate, Me.StTime, Me.stBD, Me.stContestMode, Me.SteditMode, Me.lblCapsLock, Me.lblNumLock})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 706)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1176, 30)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stDate
        '
        Me.stDate.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stDate.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.stDate.Name = "stDate"
        Me.stDate.Size = New System.Drawing.Size(162, 25)
        Me.stDate.Text = "ToolStripStatusLabel1"
        '
        'StTime
        '
        Me.StTime.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StTime.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.StTime.Name = "StTime"
        Me.StTime.Size = New System.Drawing.Size(162, 25)
        Me.StTime.Text = "ToolStripStatusLabel2"
        '
        'stBD
        '
        Me.stBD.AutoSize = False
        Me.stBD.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBD.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.stBD.Name = "stBD"
        Me.stBD.Size = New System.Drawing.Size(350, 25)
        Me.stBD.Text = "   "
        '
        'stContestMode
        '
        Me.stContestMode.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stContestMode.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.stContestMode.Name = "stContestMode"
        Me.stContestMode.Size = New System.Drawing.Size(26, 25)
        Me.stContestMode.Text = "   "
        '
        'SteditMode
        '
        Me.SteditMode.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.SteditMode.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.SteditMode.Name = "SteditMode"
        Me.SteditMode.Size = New System.Drawing.Size(97, 25)
        Me.SteditMode.Text = "Insert Mode"
        '
        'lblCapsLock
        '
        Me.lblCapsLock.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblCapsLock.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblCapsLock.Name = "lblCapsLock"
        Me.lblCapsLock.Size = New System.Drawing.Size(88, 25)
        Me.lblCapsLock.Text = " Caps Lock"
        '
        'lblNumLock
        '
        Me.lblNumLock.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblNumLock.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblNumLock.Name = "lblNumLock"
        Me.lblNumLock.Size = New System.Drawing.Size(89, 25)
        Me.lblNumLock.Text = " Num Lock"
        '
        'log_btnDelete
        '
        Me.log_btnDelete.AutoSize = True
        Me.log_btnDelete.Image = My.Resources.Resources.editdelete
        Me.log_btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.log_btnDelete.Location = New System.Drawing.Point(1073, 3)
        Me.log_btnDelete.Name = "log_btnDelete"
        Me.log_btnDelete.Size = New System.Drawing.Size(85, 31)
        Me.log_btnDelete.TabIndex = 0
        Me.log_btnDelete.Text = "Delete"
        Me.log_btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.log_btnDelete, "Delete the selected record")
        Me.log_btnDelete.UseVisualStyleBackColor = False
        '
        'log_btnpdate
        '
        Me.log_btnpdate.AutoSize = True
        Me.log_btnpdate.Image = My.Resources.Resources.gtk_redo_ltr
        Me.log_btnpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.log_btnpdate.Location = New System.Drawing.Point(1073, 40)
        Me.log_btnpdate.Name = "log_btnpdate"
        Me.log_btnpdate.Size = New System.Drawing.Size(85, 31)
        Me.log_btnpdate.TabIndex = 1
        Me.log_btnpdate.Text = "Update"
        Me.log_btnpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.log_btnpdate, "Commit any updates to the selected record")
        Me.log_btnpdate.UseVisualStyleBackColor = False
        '
        'log_btnInfo
        '
        Me.log_btnInfo.AutoSize = True
        Me.log_btnInfo.Image = My.Resources.Resources.web_browser
        Me.log_btnInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.log_btnInfo.Location = New System.Drawing.Point(1073, 77)
        Me.log_btnInfo.Name = "log_btnInfo"
        Me.log_btnInfo.Size = New System.Drawing.Size(85, 31)
        Me.log_btnInfo.TabIndex = 2
        Me.log_btnInfo.Text = "Info"
        Me.log_btnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.log_btnInfo, "Display the External Lookup")
        Me.log_btnInfo.UseVisualStyleBackColor = False
        '
        'log_btnclear
        '
        Me.log_btnclear.AutoSize = True
        Me.log_btnclear.Image = My.Resources.Resources.editclear
        Me.log_btnclear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.log_btnclear.Location = New System.Drawing.Point(975, 3)
        Me.log_btnclear.Name = "log_btnclear"
        Me.log_btnclear.Size = New System.Drawing.Size(92, 31)
        Me.log_btnclear.TabIndex = 3
        Me.log_btnclear.Text = "Clear"
        Me.log_btnclear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.log_btnclear, "Use ESC key also")
        Me.log_btnclear.UseVisualStyleBackColor = False
        '
        'log_btnadd
        '
        Me.log_btnadd.AutoSize = True
        Me.log_btnadd.Image = My.Resources.Resources.add
        Me.log_btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.log_btnadd.Location = New System.Drawing.Point(975, 40)
        Me.log_btnadd.Name = "log_btnadd"
        Me.log_btnadd.Size = New System.Drawing.Size(85, 31)
        Me.log_btnadd.TabIndex = 4
        Me.log_btnadd.Text = "Add"
        Me.log_btnadd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.log_btnadd, "add to the data table")
        Me.log_btnadd.UseVisualStyleBackColor = False
        '
        'log_btnupdate
        '
        Me.log_btnupdate.AutoSize = True
        Me.log_btnupdate.Image = My.Resources.Resources.user_available
        Me.log_btnupdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.log_btnupdate.Location = New System.Drawing.Point(975, 77)
        Me.log_btnupdate.Name = "log_btnupdate"
        Me.log_btnupdate.Size = New System.Drawing.Size(85, 31)
        Me.log_btnupdate.TabIndex = 5
        Me.log_btnupdate.Text = "Note"
        Me.log_btnupdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.log_btnupdate, "SHow the callsign Note")
        Me.log_btnupdate.UseVisualStyleBackColor = False
        '
        'pb1
        '
        Me.pb1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(3, 658)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(1170, 20)
        Me.pb1.TabIndex = 4
        Me.pb1.Visible = False
        '
        'layoutLog
        '
        Me.layoutLog.AutoSize = True
        Me.layoutLog.ColumnCount = 1
        Me.layoutLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutLog.Controls.Add(Me.layutLogTop, 0, 0)
        Me.layoutLog.Controls.Add(Me.layoutlogmiddle, 0, 1)
        Me.layoutLog.Controls.Add(Me.layoutlogbottom, 0, 2)
        Me.layoutLog.Dock = System.Windows.Forms.DockStyle.Top
        Me.layoutLog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.layoutLog.Location = New System.Drawing.Point(3, 389)
        Me.layoutLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.layoutLog.Name = "layoutLog"
        Me.layoutLog.RowCount = 4
        Me.layoutLog.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutLog.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutLog.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutLog.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.layoutLog.Size = New System.Drawing.Size(1170, 262)
        Me.layoutLog.TabIndex = 2
        '
        'layutLogTop
        '
        Me.layutLogTop.AutoSize = True
        Me.layutLogTop.ColumnCount = 8
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66229!))
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66228!))
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66228!))
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66228!))
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.99062!))
        Me.layutLogTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.360243!))
        Me.layutLogTop.Controls.Add(Me.Label1, 0, 0)
        Me.layutLogTop.Controls.Add(Me.log_lbltenten, 1, 0)
        Me.layutLogTop.Controls.Add(Me.Label3, 2, 0)
        Me.layutLogTop.Controls.Add(Me.Label4, 5, 0)
        Me.layutLogTop.Controls.Add(Me.lblUSCounty, 6, 0)
        Me.layutLogTop.Controls.Add(Me.Label6, 7, 0)
        Me.layutLogTop.Controls.Add(Me.rbUS, 3, 0)
        Me.layutLogTop.Controls.Add(Me.rbDX, 4, 0)
        Me.layutLogTop.Controls.Add(Me.log_callsign, 0, 1)
        Me.layutLogTop.Controls.Add(Me.log_tenten, 1, 1)
        Me.layutLogTop.Controls.Add(Me.log_name, 2, 1)
        Me.layutLogTop.Controls.Add(Me.log_city, 5, 1)
        Me.layutLogTop.Controls.Add(Me.log_qth, 3, 1)
        Me.layutLogTop.Controls.Add(Me.log_county, 6, 1)
        Me.layutLogTop.Controls.Add(Me.log_band, 7, 1)
        Me.layutLogTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layutLogTop.Location = New System.Drawing.Point(3, 4)
        Me.layutLogTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.layutLogTop.Name = "layutLogTop"
        Me.layutLogTop.RowCount = 2
        Me.layutLogTop.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layutLogTop.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layutLogTop.Size = New System.Drawing.Size(1164, 62)
        Me.layutLogTop.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Callsign"
        '
        'log_lbltenten
        '
        Me.log_lbltenten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.log_lbltenten.AutoSize = True
        Me.log_lbltenten.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.log_lbltenten.Location = New System.Drawing.Point(148, 4)
        Me.log_lbltenten.Name = "log_lbltenten"
        Me.log_lbltenten.Size = New System.Drawing.Size(70, 21)
        Me.log_lbltenten.TabIndex = 1
        Me.log_lbltenten.Text = "Ten-Ten"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(293, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(726, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "City"
        '
        'lblUSCounty
        '
        Me.lblUSCounty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUSCounty.AutoSize = True
        Me.lblUSCounty.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSCounty.Location = New System.Drawing.Point(871, 4)
        Me.lblUSCounty.Name = "lblUSCounty"
        Me.lblUSCounty.Size = New System.Drawing.Size(90, 21)
        Me.lblUSCounty.TabIndex = 4
        Me.lblUSCounty.Text = "US County"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1081, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 21)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Band"
        '
        'rbUS
        '
        Me.rbUS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbUS.AutoSize = True
        Me.rbUS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbUS.Location = New System.Drawing.Point(438, 0)
        Me.rbUS.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.rbUS.Name = "rbUS"
        Me.rbUS.Size = New System.Drawing.Size(92, 25)
        Me.rbUS.TabIndex = 6
        Me.rbUS.Text = "US State"
        Me.rbUS.UseVisualStyleBackColor = True
        '
        'rbDX
        '
        Me.rbDX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbDX.AutoSize = True
        Me.rbDX.Checked = True
        Me.rbDX.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDX.Location = New System.Drawing.Point(536, 0)
        Me.rbDX.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.rbDX.Name = "rbDX"
        Me.rbDX.Size = New System.Drawing.Size(116, 25)
        Me.rbDX.TabIndex = 7
        Me.rbDX.TabStop = True
        Me.rbDX.Text = "DX Country"
        Me.rbDX.UseVisualStyleBackColor = True
        '
        'log_callsign
        '
        Me.log_callsign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_callsign.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.log_callsign.Location = New System.Drawing.Point(3, 28)
        Me.log_callsign.Name = "log_callsign"
        Me.log_callsign.Size = New System.Drawing.Size(139, 29)
        Me.log_callsign.TabIndex = 8
        '
        'log_tenten
        '
        Me.log_tenten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_tenten.Location = New System.Drawing.Point(148, 28)
        Me.log_tenten.Name = "log_tenten"
        Me.log_tenten.Size = New System.Drawing.Size(139, 29)
        Me.log_tenten.TabIndex = 9
        '
        'log_name
        '
        Me.log_name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_name.Location = New System.Drawing.Point(293, 29)
        Me.log_name.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.log_name.Name = "log_name"
        Me.log_name.Size = New System.Drawing.Size(139, 29)
        Me.log_name.TabIndex = 10
        '
        'log_city
        '
        Me.log_city.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_city.Location = New System.Drawing.Point(726, 28)
        Me.log_city.Name = "log_city"
        Me.log_city.Size = New System.Drawing.Size(139, 29)
        Me.log_city.TabIndex = 11
        '
        'log_qth
        '
        Me.log_qth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.layutLogTop.SetColumnSpan(Me.log_qth, 2)
        Me.log_qth.DropDownHeight = 175
        Me.log_qth.FormattingEnabled = True
        Me.log_qth.IntegralHeight = False
        Me.log_qth.Location = New System.Drawing.Point(438, 28)
        Me.log_qth.MaxDropDownItems = 10
        Me.log_qth.Name = "log_qth"
        Me.log_qth.Size = New System.Drawing.Size(282, 29)
        Me.log_qth.TabIndex = 13
        '
        'log_county
        '
        Me.log_county.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_county.DropDownHeight = 175
        Me.log_county.FormattingEnabled = True
        Me.log_county.IntegralHeight = False
        Me.log_county.Location = New System.Drawing.Point(871, 28)
        Me.log_county.Name = "log_county"
        Me.log_county.Size = New System.Drawing.Size(204, 29)
        Me.log_county.TabIndex = 14
        '
        'log_band
        '
        Me.log_band.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_band.FormattingEnabled = True
        Me.log_band.Items.AddRange(New Object() {"160M", "80M", "60M", "40M", "20M", "17M", "15M", "12M", "10M", "6M", "4M", "2M", "1.25M", "70cm", "23cm"})
        Me.log_band.Location = New System.Drawing.Point(1081, 28)
        Me.log_band.Name = "log_band"
        Me.log_band.Size = New System.Drawing.Size(80, 29)
        Me.log_band.TabIndex = 15
        '
        'layoutlogmiddle
        '
        Me.layoutlogmiddle.AutoSize = True
        Me.layoutlogmiddle.ColumnCount = 9
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.layoutlogmiddle.Controls.Add(Me.Label5, 0, 0)
        Me.layoutlogmiddle.Controls.Add(Me.Label7, 1, 0)
        Me.layoutlogmiddle.Controls.Add(Me.Label8, 2, 0)
        Me.layoutlogmiddle.Controls.Add(Me.log_lblvp, 3, 0)
        Me.layoutlogmiddle.Controls.Add(Me.lblepc, 4, 0)
        Me.layoutlogmiddle.Controls.Add(Me.lbl070, 5, 0)
        Me.layoutlogmiddle.Controls.Add(Me.lblDate, 6, 0)
        Me.layoutlogmiddle.Controls.Add(Me.lblTime, 7, 0)
        Me.layoutlogmiddle.Controls.Add(Me.Label14, 8, 0)
        Me.layoutlogmiddle.Controls.Add(Me.log_grid, 0, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_rstr, 1, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_rsts, 2, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_vp, 3, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_epc, 4, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_p070, 5, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_date, 6, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_time, 7, 1)
        Me.layoutlogmiddle.Controls.Add(Me.log_modes, 8, 1)
        Me.layoutlogmiddle.Dock = System.Windows.Forms.DockStyle.Top
        Me.layoutlogmiddle.Location = New System.Drawing.Point(3, 70)
        Me.layoutlogmiddle.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.layoutlogmiddle.Name = "layoutlogmiddle"
        Me.layoutlogmiddle.RowCount = 2
        Me.layoutlogmiddle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.layoutlogmiddle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.layoutlogmiddle.Size = New System.Drawing.Size(1164, 70)
        Me.layoutlogmiddle.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 21)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Grid Square"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(132, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 21)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "RSTR"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(261, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 21)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "RSTS"
        '
        'log_lblvp
        '
        Me.log_lblvp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.log_lblvp.AutoSize = True
        Me.log_lblvp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.log_lblvp.Location = New System.Drawing.Point(390, 14)
        Me.log_lblvp.Name = "log_lblvp"
        Me.log_lblvp.Size = New System.Drawing.Size(31, 21)
        Me.log_lblvp.TabIndex = 3
        Me.log_lblvp.Text = "VP"
        '
        'lblepc
        '
        Me.lblepc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblepc.AutoSize = True
        Me.lblepc.Enabled = False
        Me.lblepc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblepc.Location = New System.Drawing.Point(519, 14)
        Me.lblepc.Name = "lblepc"
        Me.lblepc.Size = New System.Drawing.Size(39, 21)
        Me.lblepc.TabIndex = 4
        Me.lblepc.Text = "EPC"
        '
        'lbl070
        '
        Me.lbl070.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl070.AutoSize = True
        Me.lbl070.Enabled = False
        Me.lbl070.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl070.Location = New System.Drawing.Point(648, 14)
        Me.lbl070.Name = "lbl070"
        Me.lbl070.Size = New System.Drawing.Size(47, 21)
        Me.lbl070.TabIndex = 5
        Me.lbl070.Text = "P070"
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDate.AutoSize = True
        Me.lblDate.Enabled = False
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(777, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 21)
        Me.lblDate.TabIndex = 6
        Me.lblDate.Text = "Date UTC"
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTime.AutoSize = True
        Me.lblTime.Enabled = False
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(906, 14)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(82, 21)
        Me.lblTime.TabIndex = 7
        Me.lblTime.Text = "Time UTC"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1035, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 21)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "OP Mode"
        '
        'log_grid
        '
        Me.log_grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_grid.Location = New System.Drawing.Point(3, 38)
        Me.log_grid.Name = "log_grid"
        Me.log_grid.Size = New System.Drawing.Size(123, 29)
        Me.log_grid.TabIndex = 9
        '
        'log_rstr
        '
        Me.log_rstr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_rstr.Location = New System.Drawing.Point(132, 38)
        Me.log_rstr.Name = "log_rstr"
        Me.log_rstr.Size = New System.Drawing.Size(123, 29)
        Me.log_rstr.TabIndex = 10
        '
        'log_rsts
        '
        Me.log_rsts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_rsts.Location = New System.Drawing.Point(261, 38)
        Me.log_rsts.Name = "log_rsts"
        Me.log_rsts.Size = New System.Drawing.Size(123, 29)
        Me.log_rsts.TabIndex = 11
        '
        'log_vp
        '
        Me.log_vp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_vp.Location = New System.Drawing.Point(390, 38)
        Me.log_vp.Name = "log_vp"
        Me.log_vp.Size = New System.Drawing.Size(123, 29)
        Me.log_vp.TabIndex = 12
        '
        'log_epc
        '
        Me.log_epc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_epc.Enabled = False
        Me.log_epc.Location = New System.Drawing.Point(519, 38)
        Me.log_epc.Name = "log_epc"
        Me.log_epc.Size = New System.Drawing.Size(123, 29)
        Me.log_epc.TabIndex = 13
        '
        'log_p070
        '
        Me.log_p070.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_p070.Enabled = False
        Me.log_p070.Location = New System.Drawing.Point(648, 38)
        Me.log_p070.Name = "log_p070"
        Me.log_p070.Size = New System.Drawing.Size(123, 29)
        Me.log_p070.TabIndex = 14
        '
        'log_date
        '
        Me.log_date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_date.Enabled = False
        Me.log_date.Location = New System.Drawing.Point(777, 38)
        Me.log_date.Name = "log_date"
        Me.log_date.Size = New System.Drawing.Size(123, 29)
        Me.log_date.TabIndex = 15
        '
        'log_time
        '
        Me.log_time.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_time.Enabled = False
        Me.log_time.Location = New System.Drawing.Point(906, 38)
        Me.log_time.Name = "log_time"
        Me.log_time.Size = New System.Drawing.Size(123, 29)
        Me.log_time.TabIndex = 16
        '
        'log_modes
        '
        Me.log_modes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.log_modes.FormattingEnabled = True
        Me.log_modes.Location = New System.Drawing.Point(1035, 38)
        Me.log_modes.Name = "log_modes"
        Me.log_modes.Size = New System.Drawing.Size(126, 29)
        Me.log_modes.TabIndex = 17
        '
        'layoutlogbottom
        '
        Me.layoutlogbottom.AutoSize = True
        Me.layoutlogbottom.ColumnCount = 7
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00001!))
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutlogbottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutlogbottom.Controls.Add(Me.log_btnDelete, 6, 0)
        Me.layoutlogbottom.Controls.Add(Me.log_btnpdate, 6, 1)
        Me.layoutlogbottom.Controls.Add(Me.log_btnInfo, 6, 2)
        Me.layoutlogbottom.Controls.Add(Me.log_btnclear, 5, 0)
        Me.layoutlogbottom.Controls.Add(Me.log_btnadd, 5, 1)
        Me.layoutlogbottom.Controls.Add(Me.log_btnupdate, 5, 2)
        Me.layoutlogbottom.Controls.Add(Me.log_notes, 0, 1)
        Me.layoutlogbottom.Controls.Add(Me.Label15, 0, 0)
        Me.layoutlogbottom.Controls.Add(Me.lblOMXYL, 1, 0)
        Me.layoutlogbottom.Controls.Add(Me.hascallnote, 3, 0)
        Me.layoutlogbottom.Controls.Add(Me.log_mobile, 4, 0)
        Me.layoutlogbottom.Controls.Add(Me.btnDXSpot, 4, 2)
        Me.layoutlogbottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.layoutlogbottom.Location = New System.Drawing.Point(3, 143)
        Me.layoutlogbottom.Name = "layoutlogbottom"
        Me.layoutlogbottom.RowCount = 3
        Me.layoutlogbottom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutlogbottom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutlogbottom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutlogbottom.Size = New System.Drawing.Size(1164, 111)
        Me.layoutlogbottom.TabIndex = 2
        '
        'log_notes
        '
        Me.layoutlogbottom.SetColumnSpan(Me.log_notes, 4)
        Me.log_notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.log_notes.Location = New System.Drawing.Point(3, 40)
        Me.log_notes.Multiline = True
        Me.log_notes.Name = "log_notes"
        Me.layoutlogbottom.SetRowSpan(Me.log_notes, 2)
        Me.log_notes.Size = New System.Drawing.Size(814, 68)
        Me.log_notes.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 21)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "QSO Notes (255)"
        '
        'lblOMXYL
        '
        Me.lblOMXYL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOMXYL.AutoSize = True
        Me.lblOMXYL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOMXYL.ForeColor = System.Drawing.Color.Red
        Me.lblOMXYL.Location = New System.Drawing.Point(208, 16)
        Me.lblOMXYL.Name = "lblOMXYL"
        Me.lblOMXYL.Size = New System.Drawing.Size(65, 21)
        Me.lblOMXYL.TabIndex = 8
        Me.lblOMXYL.Text = "OMXYL"
        Me.lblOMXYL.Visible = False
        '
        'hascallnote
        '
        Me.hascallnote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hascallnote.AutoSize = True
        Me.hascallnote.Enabled = False
        Me.hascallnote.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hascallnote.Location = New System.Drawing.Point(672, 16)
        Me.hascallnote.Name = "hascallnote"
        Me.hascallnote.Size = New System.Drawing.Size(145, 21)
        Me.hascallnote.TabIndex = 9
        Me.hascallnote.Text = "Has Callsign Note"
        '
        'log_mobile
        '
        Me.log_mobile.AutoSize = True
        Me.log_mobile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.log_mobile.Location = New System.Drawing.Point(823, 3)
        Me.log_mobile.Name = "log_mobile"
        Me.log_mobile.Size = New System.Drawing.Size(146, 25)
        Me.log_mobile.TabIndex = 10
        Me.log_mobile.Text = "Mobile Contact"
        Me.log_mobile.UseVisualStyleBackColor = True
        '
        'btnDXSpot
        '
        Me.btnDXSpot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDXSpot.Enabled = False
        Me.btnDXSpot.Image = My.Resources.Resources.emblem_default
        Me.btnDXSpot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDXSpot.Location = New System.Drawing.Point(827, 77)
        Me.btnDXSpot.Name = "btnDXSpot"
        Me.btnDXSpot.Size = New System.Drawing.Size(138, 31)
        Me.btnDXSpot.TabIndex = 11
        Me.btnDXSpot.Text = "Send DX Spot"
        Me.btnDXSpot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDXSpot.UseVisualStyleBackColor = False
        '
        'bn1
        '
        Me.bn1.AddNewItem = Nothing
        Me.bn1.BackColor = System.Drawing.Color.Transparent
        Me.bn1.BindingSource = Me.bs1
        Me.bn1.CountItem = Me.BindingNavigatorCountItem
        Me.bn1.DeleteItem = Nothing
        Me.bn1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.cboSearch, Me.edSearch, Me.ToolStripButton1, Me.lblOffLine, Me.tsProgramUpdate})
        Me.bn1.Location = New System.Drawing.Point(0, 0)
        Me.bn1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bn1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bn1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bn1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bn1.Name = "bn1"
        Me.bn1.PositionItem = Me.BindingNavigatorPositionItem
        Me.bn1.Size = New System.Drawing.Size(1176, 25)
        Me.bn1.TabIndex = 1
        Me.bn1.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(58, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cboSearch
        '
        Me.cboSearch.Items.AddRange(New Object() {"Callsign", "TenTen", "State", "Country", "County", "VP"})
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(121, 25)
        '
        'edSearch
        '
        Me.edSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edSearch.Name = "edSearch"
        Me.edSearch.Size = New System.Drawing.Size(100, 25)
        Me.edSearch.TextBox.MinimumSize = New System.Drawing.Size(Me.edSearch.Width, 0)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.edit_find
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'lblOffLine
        '
        Me.lblOffLine.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffLine.ForeColor = System.Drawing.Color.Red
        Me.lblOffLine.Name = "lblOffLine"
        Me.lblOffLine.Size = New System.Drawing.Size(135, 22)
        Me.lblOffLine.Text = "OffLine Logging Active"
        Me.lblOffLine.Visible = False
        '
        'tsProgramUpdate
        '
        Me.tsProgramUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsProgramUpdate.ForeColor = System.Drawing.Color.Red
        Me.tsProgramUpdate.Name = "tsProgramUpdate"
        Me.tsProgramUpdate.Size = New System.Drawing.Size(203, 22)
        Me.tsProgramUpdate.Text = "!! Program Update Now Available !!"
        Me.tsProgramUpdate.Visible = False
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToOrderColumns = True
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.Location = New System.Drawing.Point(3, 28)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv.Size = New System.Drawing.Size(1170, 354)
        Me.dgv.TabIndex = 5
        '
        'layoutMain
        '
        Me.layoutMain.AutoSize = True
        Me.layoutMain.ColumnCount = 1
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.Controls.Add(Me.dgv, 0, 0)
        Me.layoutMain.Controls.Add(Me.bn1, 0, 0)
        Me.layoutMain.Controls.Add(Me.layoutLog, 0, 2)
        Me.layoutMain.Controls.Add(Me.pb1, 0, 4)
        Me.layoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutMain.Location = New System.Drawing.Point(0, 25)
        Me.layoutMain.Margin = New System.Windows.Forms.Padding(1)
        Me.layoutMain.Name = "layoutMain"
        Me.layoutMain.RowCount = 5
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.Size = New System.Drawing.Size(1176, 681)
        Me.layoutMain.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(1176, 736)
        Me.Controls.Add(Me.layoutMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "MainForm"
        Me.Text = "Win1010 Version 4"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.layoutLog.ResumeLayout(False)
        Me.layoutLog.PerformLayout()
        Me.layutLogTop.ResumeLayout(False)
        Me.layutLogTop.PerformLayout()
        Me.layoutlogmiddle.ResumeLayout(False)
        Me.layoutlogmiddle.PerformLayout()
        Me.layoutlogbottom.ResumeLayout(False)
        Me.layoutlogbottom.PerformLayout()
        CType(Me.bn1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bn1.ResumeLayout(False)
        Me.bn1.PerformLayout()
        CType(Me.bs1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutMain.ResumeLayout(False)
        Me.layoutMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
